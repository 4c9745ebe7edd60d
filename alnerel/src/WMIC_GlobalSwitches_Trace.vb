' Builds a two-entry collection: a required on/off combo whose choices come from the shared
' onOffCombO_ list, then a help entry. Like the other builders, it advances
' globalNextSyntaxPosition_ once per call, and the entries take the next two positions.
Option Explicit On

Imports alnerel.Declarations
Imports alnerel.Functions

Module WMIC_GlobalSwitches_Trace
Public Function InitializeWMICGlobalSwitchesTraceData() As alnerel.MyCommandItemCollection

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
    item_.DisplayName = "on/off"
    item_.Switch = ":"
    item_.InputControlType = alnerel.Declarations.InputControlTypeEnum.ComboBox
    item_.IsRequired = True
    item_.AutoQuote = True
    ' The choices come from onOffCombO_ as it stands instead of being added here, so no
    ' IncrementComboIndex calls occur in this builder.
    item_.ComboBoxItems = alnerel.Declarations.onOffCombO_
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


    ' Count is set to 2 from i_, covering the value entry and the help entry.
    .Count = i_ + 1
  End With

  Return r_

End Function
End Module
