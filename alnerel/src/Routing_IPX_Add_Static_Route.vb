Module Routing_IPX_Add_Static_Route
    ''' <summary>
    ''' Builds the leaf that asks for the parameters of adding an IPX static route. Interface name
    ''' and network are bare values, next hop, ticks and hops are KEY=value switches, and a help
    ''' entry ends the list.
    ''' </summary>
    Function InitializeNetshRoutingIPXAddStaticRouteData() As MyCommandItemCollection
        With InitializeNetshRoutingIPXAddStaticRouteData
            ' ReDim takes the upper bound, so ReDim .Item(5) leaves six slots, 0 to 5. Count must
            ' stay equal to that number, 6 here, whenever an item is added or removed.
            ReDim .Item(5)  'index starts from zer0
            .Count = 6  'items count
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies outside the slots 0 to 5, so no item starts selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing ipx Add staticroute"

            ' With As New, each of the six variables gets its own instance, so a setting made on
            ' one item never shows up on another.
            Dim item1, item2, item3, item4, item5, item6 As New MyCommandItem

            '__________________ themed display line
            'define first item
            With item1
                .Index = 0  'the index number does not specify columns, but rather it acts purely as a unique identifier
                .DisplayName = "Interface Name"
                ' Every interface name item in these menus uses group 43. Keep the same number so
                ' they all stay in one shared group.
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
                ' This item has no Switch, so its value is written bare. Only its SyntaxPosition
                ' of 8, after the interface name at 7, places it in the command.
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
            'define third item
            With item3
                .Index = 2  'the index number does not specify columns, but rather it acts as a unique identifier
                .DisplayName = "Next Hop MAC Address"      'defining the group name as the display name will give the control a nice title
                ' The switch already ends in "=", so the typed value has to follow it directly
                ' with no space between.
                .Switch = "NEXTHOPMACADDRESS="
                .InputControlType = InputControlTypeEnum.TextBox   'textbox
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 9
            End With
            .Item(2) = item3

            'define fourth item
            With item4
                .Index = 3  'the index number does not specify columns, but rather it acts as a unique identifier
                .DisplayName = "Ticks"      'defining the group name as the display name will give the control a nice title
                .Switch = "TICKS="
                .InputControlType = InputControlTypeEnum.TextBox   'textbox
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 10
            End With
            .Item(3) = item4

            'define fifth item
            With item5
                .Index = 4  'the index number does not specify columns, but rather it acts as a unique identifier
                .DisplayName = "Hops"      'defining the group name as the display name will give the control a nice title
                .Switch = "HOPS="
                .InputControlType = InputControlTypeEnum.TextBox   'textbox
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 11
            End With
            .Item(4) = item5

            '######################################################################
            'seperator
            '######################################################################
            'define last item
            With item6
                .Index = 5  'the index number does not specify columns, but rather it acts as a unique identifier
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 18 'return the last available syntax position number + 1
            End With
            .Item(5) = item6


        End With
    End Function

End Module
