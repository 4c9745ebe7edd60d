''' <summary>
''' Fills in one leaf menu level, reached from the top-level entry chosen by parentIndeX_ through
''' the fixed child path 8, 6, 0, 4, 1, with two entries: a text-box name argument and a help entry.
''' Every statement walks that same path again from NetCommandsVirtualListviewTrEE_. The caller must
''' have built the nested collections down to that depth beforehand, since each line dereferences
''' them.
''' </summary>
Module IPv6_6to4_Show_Interface
    Function InitializeNetshInterfaceIPv66to4ShowInterfaceData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Count 2 matches the two-slot array allocated next, which holds entries 0 and 1.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection. _
            item(4).SubCommandsCollection.item(1).SubCommandsCollection.Count = 2
        ' An upper bound of 1 gives slots 0 and 1. Adding an argument means changing this length
        ' and the Count above together.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection. _
            item(4).SubCommandsCollection.item(1).SubCommandsCollection.Item = New MyCommandItem(1) {}
        ' False here, while the Set level in IPv6_6to4_set sets this flag True.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection. _
            item(4).SubCommandsCollection.item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(1). _
            SubCommandsCollection.IsEndOfBranch = True
        ' -1 lies outside the valid slots 0 and 1, so the level starts with no entry selected.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection. _
            item(4).SubCommandsCollection.item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection.item(4).SubCommandsCollection.item(1). _
            SubCommandsCollection.ParentName = "Netsh Interface IPv6 6to4 Show Interface"
        With NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection. _
            item(4).SubCommandsCollection.item(1).SubCommandsCollection.item(0)
            ' Index repeats the slot number and must stay equal to the array position.
            .Index = 0
            .DisplayName = "Name"
            .Switch = "name="
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .BrowseDialogType = Declarations.BrowseDialogTypeStruct.NicName
            .AutoQuote = True
            .SharedValuesGroupIndex = 43
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            ' SyntaxPosition 7 here and 8 on the help entry put the name argument ahead of help.
            .SyntaxPosition = 7
        End With
        With NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(8).SubCommandsCollection. _
            item(6).SubCommandsCollection.item(0).SubCommandsCollection. _
            item(4).SubCommandsCollection.item(1).SubCommandsCollection.item(1)
            .Index = 1
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 8
        End With

    End Function
End Module
