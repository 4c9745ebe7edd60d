Module PowerConfig_RequestsOverride

    ''' <summary>
    ''' Arguments for the request override command: caller type, caller name and request type at
    ''' syntax positions 4, 5 and 6, plus a Help item.
    ''' </summary>
    Public Function InitializePowerConfigRequestsOverrideData() As MyCommandItemCollection
        ' Create an instance of the MyCommandItemCollection object
        Dim myCommandItemCollectionItem As MyCommandItemCollection
        ' Create an array of intiailized MyCommandItem objects
        myCommandItemCollectionItem.ExtractDataOfSelectedItemOnly = False
        myCommandItemCollectionItem.IsEndOfBranch = True
        myCommandItemCollectionItem.CurrentlySelectedItemIndex = -1
        Dim intMainItemIndex As Integer = -1
        ' Starts at 3 rather than 2, so the three arguments take positions 4 to 6. Position 2 goes
        ' to the Help item, and 3 is left unused here.
        Dim intMainItemSyntaxPosition As Integer = 3

        ' create contents for selected object current item, in the order of appearance.
        ' create a caller type item
        Dim myCommandItem_CallerType_Item1 As MyCommandItem = InitializeMyCommandItem()
        With myCommandItem_CallerType_Item1
            ' The index and position are raised inside each With block, before the fields that
            ' read them.
            intMainItemIndex += 1
            intMainItemSyntaxPosition += 1
            .Index = intMainItemIndex
            .DisplayName = "Caller type"
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems.Count = 3
            ' Upper bound 2 gives three elements, matching Count = 3.
            ReDim .ComboBoxItems.Item(2)
            .ComboBoxItems.Item(0).DisplayName = "PROCESS"
            .ComboBoxItems.Item(0).Switch = "process"
            .ComboBoxItems.Item(1).DisplayName = "SERVICE"
            .ComboBoxItems.Item(1).Switch = "service"
            .ComboBoxItems.Item(2).DisplayName = "DRIVER"
            .ComboBoxItems.Item(2).Switch = "driver"
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = intMainItemSyntaxPosition
            ' Complete .Item() with those variables here.
            ReDim Preserve myCommandItemCollectionItem.Item(intMainItemIndex)
            myCommandItemCollectionItem.Item(intMainItemIndex) = myCommandItem_CallerType_Item1
        End With

        ' create a caller name item Instance: Parameter1 ParameterReader for this input item
        Dim myCommandItem_CallerName_Item2 As MyCommandItem = InitializeMyCommandItem()
        With myCommandItem_CallerName_Item2
            intMainItemIndex += 1
            intMainItemSyntaxPosition += 1
            .Index = intMainItemIndex
            .DisplayName = "Caller name"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = intMainItemSyntaxPosition
            ' Complete .Item() with those variables here.
            ReDim Preserve myCommandItemCollectionItem.Item(intMainItemIndex)
            myCommandItemCollectionItem.Item(intMainItemIndex) = myCommandItem_CallerName_Item2
        End With

        ' create a request type item
        Dim myCommandItem_RequestType_Item3 As MyCommandItem = InitializeMyCommandItem()
        With myCommandItem_RequestType_Item3
            intMainItemIndex += 1
            intMainItemSyntaxPosition += 1
            .Index = intMainItemIndex
            .DisplayName = "Request type"
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems.Count = 3
            ' Same three-element sizing as the caller type list.
            ReDim .ComboBoxItems.Item(2)
            .ComboBoxItems.Item(0).DisplayName = "DISPLAY"
            .ComboBoxItems.Item(0).Switch = "display"
            .ComboBoxItems.Item(1).DisplayName = "SYSTEM"
            .ComboBoxItems.Item(1).Switch = "system"
            .ComboBoxItems.Item(2).DisplayName = "AWAYMODE"
            .ComboBoxItems.Item(2).Switch = "awaymode"
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = intMainItemSyntaxPosition
            ' Complete .Item() with those variables here.
            ReDim Preserve myCommandItemCollectionItem.Item(intMainItemIndex)
            myCommandItemCollectionItem.Item(intMainItemIndex) = myCommandItem_RequestType_Item3
        End With

        ' create HELP item Instance: Parameter1 ParameterReader for this input item
        Dim myCommandItem_HelpItem_Help As MyCommandItem
        With myCommandItem_HelpItem_Help
            intMainItemIndex += 1
            intMainItemSyntaxPosition += 1
            .Index = intMainItemIndex
            .DisplayName = "Help"
            .Switch = "/?"
            ' Runs on double click, with no arguments of its own.
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Fixed at 2 instead of the running counter, so Help sits ahead of the arguments in
            ' the command even though it is the last item in the array.
            .SyntaxPosition = 2
            ' Complete .Item() with those variables here.
            ReDim Preserve myCommandItemCollectionItem.Item(intMainItemIndex)
            myCommandItemCollectionItem.Item(intMainItemIndex) = myCommandItem_HelpItem_Help
        End With

        ' Four items, last index 3, so Count is 4.
        myCommandItemCollectionItem.Count = intMainItemIndex + 1 ' set # of myCommandItems
        ' return myCommandItemCollection to calling function
        Return myCommandItemCollectionItem
    End Function

End Module
