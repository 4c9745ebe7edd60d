''' <summary>
''' Fills the leaf form for deleting a class, one level deeper than the other forms: slot 0 under
''' slot 1 of the server branch. The header fields are written first. A ReDim to upper bound 2 then
''' creates the three items the count announces: target server, a required class name and help.
''' </summary>
Module NETSH_DHCP_Server_Server_Delete_Class

    Public Function InitializeNetshDHCPServerServerDeleteClassData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Count 3 is set before the array is created, but it must still match the ReDim bound of 2
        ' at the end of this header block.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "Netsh DHCP Server Delete Class"
        ' Replacing the array last in the header only swaps the items and leaves the collection
        ' fields set above as they are.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2)

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Target server"
            .InputControlType = InputControlTypeEnum.TextBox
            ' This uses group 9, as the target server does in the export, import and dump forms.
            .SharedValuesGroupIndex = 9
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Name"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Position 7 leaves 5 and 6 unused in this form, and help follows at 8.
            .SyntaxPosition = 7
        End With

        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Help"
            .Switch = "/?"
            ' Help runs /? on double click and uses the help colour.
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .SyntaxPosition = 8
        End With

    End Function

End Module
