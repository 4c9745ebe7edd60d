''' <summary>
''' Builds the two-item parameter list for the IP update command: a required interface name text box
''' and a help item.
''' </summary>
Module Routing_IP_Update
Function InitializeNetshRoutingIPUpdateData() As MyCommandItemCollection
    Dim CommandsList As MyCommandItemCollection = Nothing

    CommandsList.Count = 2
    ReDim CommandsList.Item(CommandsList.Count - 1)
    CommandsList.ExtractDataOfSelectedItemOnly = False
    CommandsList.IsEndOfBranch = True
    CommandsList.CurrentlySelectedItemIndex = -1

    With CommandsList.Item(0)
        .Index = 0
        .DisplayName = "Interface Name"
        .Switch = "name="
        ' Value group 43 and the NicName browse dialog match the persistent routes interface name
        ' item; here the name is marked IsRequired, while there it is not.
        .SharedValuesGroupIndex = 43
        .InputControlType = InputControlTypeEnum.TextBox
        .BrowseDialogType = BrowseDialogTypeStruct.NicName
        .AutoQuote = True
        .IsRequired = True
        .ConcatenateTextValueToPrevText = True
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = 7
    End With

    With CommandsList.Item(1)
        .Index = 1
        .DisplayName = "Help"
        .Switch = "/?"
        .ExecuteOnDBLClick = True
        .PermanentBgColor = globalHelpItemBackgroundColoR_
        .IsHelpItem = True
        ' The name sits at SyntaxPosition 7 and Help at 9, so 8 is unused.
        .SyntaxPosition = 9
    End With

    Return CommandsList
End Function
End Module
