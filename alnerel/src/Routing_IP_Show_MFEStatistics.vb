''' <summary>
''' Builds the eight-item parameter list for multicast forwarding entry statistics, laid out like
''' the MFE list plus one check box whose switch "stats=all" is complete on its own. Four required
''' text boxes take group and source addresses and masks, a combo box picks the type, and an
''' optional text box takes the refresh rate. Index equals each item's array slot and SyntaxPosition
''' runs 6 to 13, with Help last.
''' </summary>
Module Routing_IP_Show_MFEStatistics
Function InitializeNetshRoutingIPShowMFEStatisticsData() As MyCommandItemCollection
    Dim CommandsList As MyCommandItemCollection = Nothing

    ' Eight items, so the ReDim below yields indexes 0 to 7; inserting an item means raising Count
    ' and shifting the later Index and SyntaxPosition values.
    CommandsList.Count = 8
    ReDim CommandsList.Item(CommandsList.Count - 1)
    ' Same flags as the other parameter lists: extraction not limited to the selected item,
    ' IsEndOfBranch True and -1 for no selection.
    CommandsList.ExtractDataOfSelectedItemOnly = False
    CommandsList.IsEndOfBranch = True
    CommandsList.CurrentlySelectedItemIndex = -1

    With CommandsList.Item(0)
        .Index = 0
        .DisplayName = "Group Address"
        .Switch = "grpaddr="
        .ConcatenateTextValueToPrevText = True
        .InputControlType = InputControlTypeEnum.TextBox
        .AutoQuote = True
        ' Only the four address and mask items are marked IsRequired; type, statistics and refresh
        ' rate stay optional.
        .IsRequired = True
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = 6
    End With

    With CommandsList.Item(1)
        .Index = 1
        .DisplayName = "Group Mask"
        .Switch = "grpmask="
        .InputControlType = InputControlTypeEnum.TextBox
        .AutoQuote = True
        .ConcatenateTextValueToPrevText = True
        .IsRequired = True
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = 7
    End With

    With CommandsList.Item(2)
        .Index = 2
        .DisplayName = "Source Address"
        .Switch = "srcaddr="
        .InputControlType = InputControlTypeEnum.TextBox
        .AutoQuote = True
        .IsRequired = True
        .ConcatenateTextValueToPrevText = True
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = 8
    End With

    With CommandsList.Item(3)
        .Index = 3
        .DisplayName = "Source Mask"
        .Switch = "srcmask="
        .InputControlType = InputControlTypeEnum.TextBox
        .AutoQuote = True
        .IsRequired = True
        .ConcatenateTextValueToPrevText = True
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = 9
    End With

    With CommandsList.Item(4)
        .Index = 4
        .DisplayName = "Type"
        .Switch = "type="
        .InputControlType = InputControlTypeEnum.ComboBox
        ' Count precedes the ReDim that reads it: 3 gives indexes 0 to 2.
        .ComboBoxItems.Count = 3
        ReDim .ComboBoxItems.Item(.ComboBoxItems.Count - 1)
        .ComboBoxItems.Item(0).DisplayName = "Active"
        .ComboBoxItems.Item(0).Switch = "active"
        .ComboBoxItems.Item(1).DisplayName = "Negative"
        .ComboBoxItems.Item(1).Switch = "negative"
        .ComboBoxItems.Item(2).DisplayName = "Both"
        .ComboBoxItems.Item(2).Switch = "both"
        .AutoQuote = True
        .ConcatenateTextValueToPrevText = True
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = 10
    End With

    With CommandsList.Item(5)
        .Index = 5
        .DisplayName = "Show All Statistics"
        ' The whole "stats=all" text is the switch, so this item sets neither
        ' ConcatenateTextValueToPrevText nor AutoQuote and has no text to append.
        .Switch = "stats=all"
        .InputControlType = InputControlTypeEnum.CheckBox
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = 11
    End With

    With CommandsList.Item(6)
        .Index = 6
        .DisplayName = "Refresh Rate"
        .Switch = "rr="
        .InputControlType = InputControlTypeEnum.TextBox
        .AutoQuote = True
        .ConcatenateTextValueToPrevText = True
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Refresh rate sits at 12 because the check box took 11, which pushes Help to 13.
        .SyntaxPosition = 12
    End With

    With CommandsList.Item(7)
        .Index = 7
        .DisplayName = "Help"
        .Switch = "/?"
        .ExecuteOnDBLClick = True
        .PermanentBgColor = globalHelpItemBackgroundColoR_
        .IsHelpItem = True
        .SyntaxPosition = 13
    End With

    Return CommandsList
End Function
End Module
