Module Routing_IPX_Delete_StaticRoute
    ''' <summary>
    ''' Builds the leaf for deleting an IPX static route. The interface name and network are both
    ''' required and written bare. Unlike the add leaf, it asks for no next hop, ticks or hops.
    ''' </summary>
    Function InitializeNetshRoutingIPXDeleteStaticRouteData() As MyCommandItemCollection
        With InitializeNetshRoutingIPXDeleteStaticRouteData
            ' Upper bound 2 gives three slots, which matches Count = 3.
            ReDim .Item(2)  'index starts from zer0
            .Count = 3  'items count
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing ipx Add staticroute"

            Dim item1, item2, item3 As New MyCommandItem

            '__________________ themed display line
            'define first item
            With item1
                .Index = 0  'the index number does not specify columns, but rather it acts purely as a unique identifier
                .DisplayName = "Interface Name"
                ' Group 43 is shared by every interface name item.
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox   'textbox
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(0) = item1

            'define second item
            With item2
                .Index = 1  'the index number does not specify columns, but rather it acts as a unique identifier
                ' This item has no Switch, so position 8 alone places the network after the
                ' interface name.
                .DisplayName = "Network"
                .InputControlType = InputControlTypeEnum.TextBox   'textbox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With
            .Item(1) = item2

            '######################################################################
            'seperator
            '######################################################################
            'define last item
            With item3
                .Index = 2  'the index number does not specify columns, but rather it acts purely as a unique identifier
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 9 'return the last available syntax position number + 1
            End With
            .Item(2) = item3
        End With
    End Function

End Module
