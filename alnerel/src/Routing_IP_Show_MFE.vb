''' <summary>
''' Builds the seven-item parameter list used by the multicast forwarding entries menu entry. Group
''' and source addresses and masks are text boxes flagged IsRequired, the type is a three-choice
''' combo box, and the refresh rate is an optional text box. Each value item's switch ends in "="
''' and is flagged to have its text concatenated to it. SyntaxPosition runs 6 to 12 in array order
''' with Help last, and the list sets IsEndOfBranch and starts with no selection.
''' </summary>
Module Routing_IP_Show_MFE
Function InitializeNetshRoutingIPShowMFEData() As MyCommandItemCollection
    Dim CommandsList As MyCommandItemCollection = Nothing

    ' Count is assigned first because the ReDim below sizes the array from it: 7 gives upper bound
    ' 6, indexes 0 to 6.
    CommandsList.Count = 7
    ReDim CommandsList.Item(CommandsList.Count - 1)
    ' False here, unlike the top-level menu, so extraction is not limited to the selected item.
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
        ' Count must be set before this ReDim, which reads it: 3 gives indexes 0 to 2 for Active,
        ' Negative and Both.
        .ComboBoxItems.Count = 3
        ReDim .ComboBoxItems.Item(.ComboBoxItems.Count - 1)
        ' Each choice pairs a readable label with a short lower-case Switch word.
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
        .DisplayName = "Refresh Rate"
        ' Not flagged IsRequired, unlike the four address and mask items above it.
        .Switch = "rr="
        .InputControlType = InputControlTypeEnum.TextBox
        .AutoQuote = True
        .ConcatenateTextValueToPrevText = True
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = 11
    End With

    With CommandsList.Item(6)
        .Index = 6
        .DisplayName = "Help"
        ' Help uses "/?" and the help background colour, and it is the only item in this list set
        ' to run on double click.
        .Switch = "/?"
        .ExecuteOnDBLClick = True
        .PermanentBgColor = globalHelpItemBackgroundColoR_
        .IsHelpItem = True
        .SyntaxPosition = 12
    End With

    Return CommandsList
End Function
End Module
