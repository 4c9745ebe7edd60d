''' <summary>
''' Fills the IPv6 dump node, child 3 of the same branch the delete list uses, with two leaf
''' entries: a file-save text box whose value follows the redirection switch at syntax position 7,
''' and a help entry at position 8.
''' </summary>
Module IPv6_IPv6_Dump
    Public Function InitializeNetshInterfaceIPv6IPv6DumpData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        
With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3).SubCommandsCollection
.Count = 2
' Upper bound 1 gives the two slots, indices 0 and 1, that Count declares.
ReDim .Item(1)
.ExtractDataOfSelectedItemOnly = False
.IsEndOfBranch = True
.CurrentlySelectedItemIndex = -1
.ParentName = "Netsh Interface IPv6 Dump"
Dim oHelpItem, oItem As MyCommandItem
With oItem
.Index = 0
.DisplayName = "Output To File"
.Switch = "> "
.InputControlType = InputControlTypeEnum.TextBox
.BrowseDialogType = BrowseDialogTypeStruct.FileSave
.AutoQuote = True
.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
.SyntaxPosition = 7
End With
.Item(0) = oItem
With oHelpItem
.Index = 1
.DisplayName = "Help"
.Switch = "/?"
.ExecuteOnDBLClick = True
.PermanentBgColor = globalHelpItemBackgroundColoR_
.IsHelpItem = True
.SyntaxPosition = 8
End With
.Item(1) = oHelpItem
End With
    End Function
End Module
