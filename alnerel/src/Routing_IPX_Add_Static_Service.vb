Module Routing_IPX_Add_Static_Service
    ''' <summary>
    ''' Builds the leaf for adding an IPX static service. Interface, service type and service name
    ''' are required bare values. Network, node, socket and hops are optional switches, and help
    ''' comes last.
    ''' </summary>
    Function InitializeNetshRoutingIPXAddStaticServiceData() As MyCommandItemCollection
        With InitializeNetshRoutingIPXAddStaticServiceData
            ' Upper bound 7 gives eight slots, 0 to 7, which matches Count = 8.
            ReDim .Item(7)  'index starts from zer0
            .Count = 8  'items count
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing ipx Add staticservice"

            ' As New gives each of the eight variables its own instance.
            Dim item1, item2, item3, item4, item5, item6, item7, item8 As New MyCommandItem

            '__________________ themed display line
            'define first item
            With item1
                .Index = 0  'the index number does not specify columns, but rather it acts purely as a unique identifier
                .DisplayName = "Interface Name"
                ' Group 43 is the same group that every interface name item uses. Keep it matching
                ' the others.
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox   'textbox
                .AutoQuote = True
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7 'the syntax position does not always start from 1
            End With
            .Item(0) = item1

            'define second item
            With item2
                .Index = 1  'the index number does not specify columns, but rather it acts as a unique identifier
                ' Service type and service name carry no Switch, so they are placed by position
                ' alone. Keep type at 8 before name at 9, or the two values trade places in the
                ' command.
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

            'define fourth item
            With item4
                .Index = 3  'the index number does not specify columns, but rather it acts as a unique identifier
                .DisplayName = "Network"
                ' Unlike the three values above, Network is not marked required and carries its
                ' own NETWORK= key.
                .Switch = "NETWORK="
                .InputControlType = InputControlTypeEnum.TextBox   'textbox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 10
            End With
            .Item(3) = item4

            '######################################################################
            'seperator
            '######################################################################
            'define fifth item
            With item5
                .Index = 4  'the index number does not specify columns, but rather it acts as a unique identifier
                .DisplayName = "Node"
                .Switch = "NODE="
                .InputControlType = InputControlTypeEnum.TextBox   'textbox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 11
            End With
            .Item(4) = item5

            'define sixth item
            With item6
                .Index = 5  'the index number does not specify columns, but rather it acts as a unique identifier
                .DisplayName = "Socket"
                .Switch = "SOCKET="
                .InputControlType = InputControlTypeEnum.TextBox   'textbox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 12
            End With
            .Item(5) = item6

            'define seventh item
            With item7
                ' Hops is optional here, while the static route leaf marks its Hops as required.
                .Index = 6  'the index number does not specify columns, but rather it acts as a unique identifier
                .DisplayName = "Hops"
                .Switch = "HOPS="
                .InputControlType = InputControlTypeEnum.TextBox   'textbox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 13
            End With
            .Item(6) = item7

            '######################################################################
            'seperator
            '######################################################################
            'define last item
            With item8
                .Index = 7  'the index number does not specify columns, but rather it acts as a unique identifier
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 14 'return the last available syntax position number + 1
            End With
            .Item(7) = item8


        End With
    End Function

End Module
