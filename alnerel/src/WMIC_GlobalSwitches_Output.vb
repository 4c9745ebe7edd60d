' Builds a two-entry collection: a required mode entry that combines text and a two-choice combo
' with a file-save browse type, plus a help entry. Each combo choice passes a long description and
' a short keyword as separate arguments. globalNextSyntaxPosition_ is advanced once per call, and
' both entries are numbered from it.
Option Explicit On

Imports alnerel.Declarations
Imports alnerel.Functions

Module WMIC_GlobalSwitches_Output
Public Function InitializeWMICGlobalSwitchesOutputData() As alnerel.MyCommandItemCollection

  Dim r_ As New alnerel.MyCommandItemCollection
  With r_
    .ExtractDataOfSelectedItemOnly = False
    .IsEndOfBranch = True
    .CurrentlySelectedItemIndex = -1

    Dim i_ As Integer = -1

    Dim item_ As alnerel.MyCommandItem

    globalNextSyntaxPosition_ += 1
    Dim syntaxpos As Integer = globalNextSyntaxPosition_

    item_ = InitializeMyCommandItem()
    i_ += 1 : syntaxpos += 1
    item_.Index = i_
    item_.DisplayName = "mode"
    item_.Switch = ":"
    ' TextAndComboBox is used only in this builder among these files, and it is paired with
    ' FileSave rather than a plain text or combo input.
    item_.InputControlType = alnerel.Declarations.InputControlTypeEnum.TextAndComboBox
    item_.BrowseDialogType = alnerel.Declarations.BrowseDialogTypeStruct.FileSave
    item_.IsRequired = True
    item_.AutoQuote = True
    alnerel.Declarations.IncrementComboIndex(True, True)
    ' The descriptive sentence and the keyword "stdout" or "clipboard" are separate arguments. The
    ' index comes from IncrementComboIndex(False, False) after the (True, True) call above.
    alnerel.Declarations.SetComboBoxData(item_.ComboBoxItems, "Output will be redirected to the STDOUT", "stdout", alnerel.Declarations.IncrementComboIndex(False, False))
    alnerel.Declarations.SetComboBoxData(item_.ComboBoxItems, "Output will be copied on to CLIPBOARD", "clipboard", alnerel.Declarations.IncrementComboIndex(False, False))
    item_.ConcatenateTextValueToPrevText = True
    item_.ConcatenateSwitchToPrevText = True
    item_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    item_.SyntaxPosition = syntaxpos
    ReDim Preserve .Item(i_)
    .Item(i_) = item_

    item_ = New MyCommandItem()
    i_ += 1 : syntaxpos += 1
    item_.Index = i_
    item_.DisplayName = "Help"
    item_.Switch = "/?"
    item_.ExecuteOnDBLClick = True
    item_.PermanentBgColor = globalHelpItemBackgroundColoR_
    item_.IsHelpItem = True
    item_.SyntaxPosition = syntaxpos
    ReDim Preserve .Item(i_)
    .Item(i_) = item_


    .Count = i_ + 1
  End With

  Return r_

End Function
End Module
