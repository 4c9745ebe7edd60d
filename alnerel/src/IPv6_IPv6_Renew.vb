''' <summary>
''' Fills the IPv6 renew node, child 7 of that same branch, with two leaf entries: an interface text
''' box fed by a NIC-name browse dialog at syntax position 7, then a help entry at position 8.
''' </summary>
Module IPv6_IPv6_Renew
    Public Function InitializeNetshInterfaceIPv6IPv6RenewData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        
With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(7).SubCommandsCollection
.Count = 2
ReDim .Item(1)
.ExtractDataOfSelectedItemOnly = False
.IsEndOfBranch = True
.CurrentlySelectedItemIndex = -1
.ParentName = "Netsh Interface IPv6 Renew"
Dim oHelpItem, oItem As MyCommandItem
With oItem
.Index = 0
.DisplayName = "Interface"
.Switch = "interface="
.InputControlType = InputControlTypeEnum.TextBox
.BrowseDialogType = BrowseDialogTypeStruct.NicName
.AutoQuote = True
' Unlike the dump output entry, this one turns concatenation on, and its switch ends in an equals
' sign rather than a space.
.ConcatenateTextValueToPrevText = True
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
