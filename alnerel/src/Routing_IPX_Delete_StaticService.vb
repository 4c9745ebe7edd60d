Module Routing_IPX_Delete_StaticService
    ''' <summary>
    ''' Builds the leaf for deleting an IPX static service. Interface, service type and service name
    ''' are all required and bare. The network, node, socket and hops of the add leaf are not asked
    ''' for here.
    ''' </summary>
    Function InitializeNetshRoutingIPXDeleteStaticServiceData() As MyCommandItemCollection
        With InitializeNetshRoutingIPXDeleteStaticServiceData
            ' Upper bound 3 gives four slots, which matches Count = 4.
            ReDim .Item(3)  'index starts from zer0
            .Count = 4  'items count
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing ipx Add staticservice"

            Dim item1, item2, item3, item4 As New MyCommandItem

            '__________________ themed display line
            'define first item
            With item1
                .Index = 0  'the index number does not specify columns, but rather it acts purely as a unique identifier
                .DisplayName = "Interface Name"
                ' Group 43 is shared by every interface name item.
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox   'textbox
                .AutoQuote = True
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(0) = item1

            'define second item
            With item2
                .Index = 1  'the index number does not specify columns, but rather it acts as a unique identifier
                ' This is a bare value placed by position. Type at 8 must stay ahead of name at 9.
                .DisplayName = "Service Type"
                .InputControlType = InputControlTypeEnum.TextBox   'textbox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With
            .Item(1) = item2

            'define third item
            With item3
                .Index = 2  'the index number does not specify columns, but rather it acts as a unique identifier
                .DisplayName = "Service Name"
                .InputControlType = InputControlTypeEnum.TextBox   'textbox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With
            .Item(2) = item3

            '######################################################################
            'seperator
            '######################################################################
            'define last item
            With item4
                .Index = 3  'the index number does not specify columns, but rather it acts purely as a unique identifier
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 10 'return the last available syntax position number + 1
            End With
            .Item(3) = item4
        End With
    End Function

End Module
