' Builds a two-entry collection. The first entry is a required machine ID list typed as text with
' a file-open browse type attached, and it is followed by a help entry. The call advances
' globalNextSyntaxPosition_ once and numbers both entries from it.
Option Explicit On

Imports alnerel.Declarations
Imports alnerel.Functions

Module WMIC_GlobalSwitches_Node
Public Function InitializeWMICGlobalSwitchesNodeData() As alnerel.MyCommandItemCollection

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
    item_.DisplayName = "machine ID list"
    item_.Switch = ":"
    item_.InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox
    ' The text box is paired with FileOpen here, whereas the output and record builders attach
    ' FileSave.
    item_.BrowseDialogType = alnerel.Declarations.BrowseDialogTypeStruct.FileOpen
    item_.IsRequired = True
    item_.AutoQuote = True
    item_.ConcatenateTextValueToPrevText = True
    item_.ConcatenateSwitchToPrevText = True
    item_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    item_.SyntaxPosition = syntaxpos
    ReDim Preserve .Item(i_)
    .Item(i_) = item_

    ' Help takes index 1 and the next syntax position after the list entry.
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
