Module Routing_IPX_Delete_Filter
    ''' <summary>
    ''' Builds the leaf for deleting an IPX filter. Interface and mode are required bare values.
    ''' Source, destination and packet type switches are optional, and help comes last.
    ''' </summary>
    Function InitializeNetshRoutingIPXDeleteFilterData() As MyCommandItemCollection
        With InitializeNetshRoutingIPXDeleteFilterData
            ' Upper bound 9 gives ten slots, 0 to 9, which matches Count = 10.
            ReDim .Item(9)  'index starts from zer0
            .Count = 10  'items count
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing ipx delete filter"

            ' As New gives each of the ten variables its own instance.
            Dim item1, item2, item3, item4, item5, item6, item7, item8, item9, item10 As New MyCommandItem

            '__________________ themed display line
            'define first item
            With item1
                .Index = 0  'the index number does not specify columns, but rather it acts purely as a unique identifier
                .DisplayName = "Interface Name"
                ' Group 43 is shared by every interface name item. Keep it the same here.
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox   'textbox
                .AutoQuote = True
                'assign one or more browse dialog type to the param(s)
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7 'the syntax position does not always start from 1
            End With
            .Item(0) = item1

            'define second item
            With item2
                .Index = 1  'the index number does not specify columns, but rather it acts as a unique identifier
                .DisplayName = "Mode"
                ' Type 5 is a combobox, so the mode is picked from the list below rather than
                ' typed.
                .InputControlType = InputControlTypeEnum.TextAndComboBox   'combobox
                .AutoQuote = True
                .IsRequired = True
                'add the combobox items manually
                With .ComboBoxItems
                    ' Count = 2 must match ReDim .Item(1), which gives slots 0 and 1. Change both
                    ' together when a mode is added.
                    .Count = 2
                    ReDim .Item(1)  'index starts from zero
                    ' DisplayName is the text shown in the list and Switch is the word written
                    ' into the command, so choosing "Input" writes INPUT.
                    .Item(0).DisplayName = "Input"
                    .Item(0).Switch = "INPUT"
                    .Item(1).DisplayName = "Output"
                    .Item(1).Switch = "OUTPUT"
                End With
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With
            .Item(1) = item2

            'define third item
            With item3
                .Index = 2  'the index number does not specify columns, but rather it acts as a unique identifier
                .DisplayName = "Source Net Mask"
                ' The three source switches share group 2 colour so they read as one set. None of
                ' the switches from here on is marked required.
                .Switch = "SRCNET="
                .InputControlType = InputControlTypeEnum.TextBox   'textbox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 9
            End With
            .Item(2) = item3

            'define fourth item
            With item4
                .Index = 3  'the index number does not specify columns, but rather it acts as a unique identifier
                .DisplayName = "Source Node"
                .Switch = "SRCNODE="
                .InputControlType = InputControlTypeEnum.TextBox   'textbox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 10
            End With
            .Item(3) = item4

            'define fifth item
            With item5
                .Index = 4  'the index number does not specify columns, but rather it acts as a unique identifier
                .DisplayName = "Source Socket"
                .Switch = "SRCSOCKET="
                .InputControlType = InputControlTypeEnum.TextBox   'textbox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 11
            End With
            .Item(4) = item5

            '######################################################################
            'seperator
            '######################################################################
            'define sixth item
            With item6
                .Index = 5  'the index number does not specify columns, but rather it acts as a unique identifier
                .DisplayName = "Destination Network Mask"
                .Switch = "DSTNET="
                .InputControlType = InputControlTypeEnum.TextBox   'textbox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                ' The destination switches take group 3, which sets them apart from the source
                ' switches in group 2.
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = 12
            End With
            .Item(5) = item6

            'define seventh item
            With item7
                .Index = 6  'the index number does not specify columns, but rather it acts as a unique identifier
                .DisplayName = "Destination Node"
                .Switch = "DSTNODE="
                .InputControlType = InputControlTypeEnum.TextBox   'textbox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = 13
            End With
            .Item(6) = item7

            'define eighth item
            With item8
                .Index = 7  'the index number does not specify columns, but rather it acts as a unique identifier
                .DisplayName = "Destination Socket"
                .Switch = "DSTSOCKET="
                .InputControlType = InputControlTypeEnum.TextBox   'textbox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = 14
            End With
            .Item(7) = item8

            '######################################################################
            'seperator
            '######################################################################
            'define ninth item
            With item9
                .Index = 8  'the index number does not specify columns, but rather it acts as a unique identifier
                .DisplayName = "Packet Type"
                .Switch = "PKTTYPE="
                .InputControlType = InputControlTypeEnum.TextBox   'textbox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                ' Packet type goes back to group 1 colour, the same as interface and mode.
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 15
            End With
            .Item(8) = item9

            '######################################################################
            'seperator
            '######################################################################
            'define last item
            With item10
                .Index = 9  'the index number does not specify columns, but rather it acts as a unique identifier
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 18 'return the last available syntax position number + 1
            End With
            .Item(9) = item10

        End With

    End Function
End Module
