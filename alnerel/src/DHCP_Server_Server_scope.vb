''' <summary>
''' Fills in place the collection at path 2, 2, 7 under the given parent entry of the global
''' NetCommandsVirtualListviewTrEE_ and sizes it for two items. These are a required IP address text
''' box at syntax position 5 and a Help switch at position 7. The tree holds the result; the
''' collection is filled where it sits rather than returned.
''' </summary>
Module DHCP_Server_Server_scope
    Public Function InitializeNetshDHCPServerServerScopeData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        'INITIALIZE SubCommandsCollection FOR scope
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection
            .Count = 2
            ' ReDim without Preserve gives two fresh slots, 0 and 1, and drops any items stored
            ' there earlier, and Count 2 matches that length.
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh DHCP Server scope"
            Dim subCommandItem_ As New MyCommandItem
            With subCommandItem_
                .Index = 0
                .DisplayName = "IP Address"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 5
            End With
            NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(0) = subCommandItem_
            subCommandItem_ = New MyCommandItem
            With subCommandItem_
                .Index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Position 6 is skipped between the IP address at 5 and Help at 7.
                .SyntaxPosition = 7
            End With
            NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(1) = subCommandItem_
        End With 'NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7)
    End Function
End Module
