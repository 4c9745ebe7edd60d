Module RoutingIPX_NetBIOS_Add_NetBiosName
    ''' <summary>
    ''' Builds the leaf for adding a NetBIOS name. Interface name and NetBIOS name are required, the
    ''' name type is optional, and help comes last.
    ''' </summary>
    Function InitializeNetshRoutingIPXNetBIOSAddNetBiosNameData() As MyCommandItemCollection
        With InitializeNetshRoutingIPXNetBIOSAddNetBiosNameData
            ' Upper bound 3 gives four slots, which matches Count = 4.
            ReDim .Item(3)  'index starts from zer0
            .Count = 4  'items count
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            ' As New gives each of the four variables its own instance.
            Dim item1, item2, item3, item4 As New MyCommandItem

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
                .SyntaxPosition = 7 'the syntax position does not always start from 1
            End With
            .Item(0) = item1

            'define second item
            With item2
                .Index = 1  'the index number does not specify columns, but rather it acts as a unique identifier
                .DisplayName = "NetBIOS name"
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
                ' The name type is the only value here not marked required, and group 2 colour
                ' sets it apart from the required pair. Being bare, it relies on position 9 to
                ' follow the name at 8.
                .DisplayName = "NetBIOS Name Type"
                .InputControlType = InputControlTypeEnum.TextBox   'textbox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 9
            End With
            .Item(2) = item3

            '######################################################################
            'seperator
            '######################################################################
            'define last item
            With item4
                .Index = 3  'the index number does not specify columns, but rather it acts as a unique identifier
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
