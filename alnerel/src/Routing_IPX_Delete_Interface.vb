Module Routing_IPX_Delete_Interface
    ''' <summary>
    ''' Builds the leaf for deleting an IPX interface. It asks only for the required interface name,
    ''' plus help.
    ''' </summary>
    Function InitializeNetshRoutingIPXDeleteInterfaceData() As MyCommandItemCollection
        With InitializeNetshRoutingIPXDeleteInterfaceData
            ' Upper bound 1 gives two slots, which matches Count = 2.
            ReDim .Item(1)  'index starts from zer0
            .Count = 2  'items count
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing ipx Add filter"

            Dim item1, item2 As New MyCommandItem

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
                ' The interface name sits at position 7, as in the other leaves, and help follows
                ' directly at 8.
                .SyntaxPosition = 7
            End With
            .Item(0) = item1

            '######################################################################
            'seperator
            '######################################################################
            'define last item
            With item2
                .Index = 1  'the index number does not specify columns, but rather it acts purely as a unique identifier
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 8 'return the last available syntax position number + 1
            End With
            .Item(1) = item2

        End With
    End Function

End Module
