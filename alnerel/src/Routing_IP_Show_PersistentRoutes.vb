''' <summary>
''' Builds the two-item parameter list for showing persistent routes: an optional interface name
''' text box and a help item.
''' </summary>
Module Routing_IP_Show_PersistentRoutes
Function InitializeNetshRoutingIPShowPersistentRoutesData() As MyCommandItemCollection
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
        ' Group 43 and the NicName browse dialog are also set on the update list's interface name
        ' item; unlike that item, this one is not marked IsRequired.
        .SharedValuesGroupIndex = 43
        .BrowseDialogType = BrowseDialogTypeStruct.NicName
        .InputControlType = InputControlTypeEnum.TextBox
        .AutoQuote = True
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
        ' Help takes SyntaxPosition 9 while the name uses 7, so no item here takes 8.
        .SyntaxPosition = 9
    End With

    Return CommandsList
End Function
End Module
