' Builds a three-entry collection. It holds a required combo-box value with four impersonation
' choices, a text entry that carries its own "/authority:" switch, and a help entry. Entries are
' indexed 0 to 2 and take consecutive syntax positions after the shared globalNextSyntaxPosition_,
' which the call advances by one.
Option Explicit On

Imports alnerel.Declarations
Imports alnerel.Functions

Module WMIC_GlobalSwitches_ImpLevel
Public Function InitializeWMICGlobalSwitchesImpLevelData() As alnerel.MyCommandItemCollection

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
    item_.DisplayName = "Impersonation Level"
    item_.Switch = ":"
    item_.InputControlType = alnerel.Declarations.InputControlTypeEnum.ComboBox
    item_.IsRequired = True
    item_.AutoQuote = True
    ' IncrementComboIndex(True, True) runs first and its result is ignored. Each (False, False)
    ' call then provides the index argument for one of the four choices.
    alnerel.Declarations.IncrementComboIndex(True, True)
    alnerel.Declarations.SetComboBoxData(item_.ComboBoxItems, "Anonymous", "Anonymous", alnerel.Declarations.IncrementComboIndex(False, False))
    alnerel.Declarations.SetComboBoxData(item_.ComboBoxItems, "Identify", "Identify", alnerel.Declarations.IncrementComboIndex(False, False))
    alnerel.Declarations.SetComboBoxData(item_.ComboBoxItems, "Impersonate", "Impersonate", alnerel.Declarations.IncrementComboIndex(False, False))
    alnerel.Declarations.SetComboBoxData(item_.ComboBoxItems, "Delegate", "Delegate", alnerel.Declarations.IncrementComboIndex(False, False))
    item_.ConcatenateTextValueToPrevText = True
    item_.ConcatenateSwitchToPrevText = True
    item_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    item_.SyntaxPosition = syntaxpos
    ReDim Preserve .Item(i_)
    .Item(i_) = item_

    ' Unlike the first entry, this one sets neither IsRequired nor ConcatenateSwitchToPrevText, so
    ' those keep whatever InitializeMyCommandItem gives them. Its switch is the full "/authority:"
    ' rather than just ":".
    item_ = InitializeMyCommandItem()
    i_ += 1 : syntaxpos += 1
    item_.Index = i_
    item_.DisplayName = "authority type"
    item_.Switch = "/authority:"
    item_.InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox
    item_.AutoQuote = True
    item_.ConcatenateTextValueToPrevText = True
    item_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    item_.SyntaxPosition = syntaxpos
    ReDim Preserve .Item(i_)
    .Item(i_) = item_

    ' The help entry is built with New instead of InitializeMyCommandItem and comes last, at index
    ' 2, with the highest syntax position of the three.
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


    ' Three entries were added, so Count is 3 here, not the 2 of the other builders.
    .Count = i_ + 1
  End With

  Return r_

End Function
End Module
