''' <summary>
''' Supplies the argument list under the repair menu's Wait entry: a required folder path, a
''' two-choice wait type and a Help entry, added one slot at a time with ReDim Preserve. Positions
''' count up from the caller's globalNextSyntaxPosition_ while the array index counts up from 0 in
''' step.
''' </summary>
Module FSUtil_Repair_Wait

    ''' <summary>
    ''' Leaf list: volume path, wait type, then Help. Positions run on from globalNextSyntaxPosition_,
    ''' which is read but not changed, so the caller must raise it first; at 3 the entries get 4, 5
    ''' and 6.
    ''' </summary>
    Public Function InitializeFSUtilRepairWaitData() As MyCommandItemCollection
        Dim thisCollection As MyCommandItemCollection
        Dim thisItem As MyCommandItem
        Dim countr As Integer
        thisCollection = Nothing
        thisCollection.ExtractDataOfSelectedItemOnly = False
        thisCollection.IsEndOfBranch = True
        thisCollection.CurrentlySelectedItemIndex = -1

        thisItem = Nothing
        countr = -1

        Dim computedSyntaxPos As Integer = globalNextSyntaxPosition_

        thisItem = InitializeMyCommandItem()
        countr += 1
        computedSyntaxPos += 1
        thisItem.Index = countr
        thisItem.DisplayName = "Volume pathname"
        thisItem.Switch = ""
        thisItem.InputControlType = InputControlTypeEnum.TextBox
        thisItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        ' Only the volume path sets IsRequired; the wait-type item leaves it at whatever
        ' InitializeMyCommandItem gives.
        thisItem.IsRequired = True
        thisItem.AutoQuote = True
        thisItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        thisItem.SyntaxPosition = computedSyntaxPos
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr) = thisItem

        thisItem = InitializeMyCommandItem()
        countr += 1
        computedSyntaxPos += 1
        thisItem.Index = countr
        thisItem.DisplayName = "Wait type"
        thisItem.InputControlType = InputControlTypeEnum.ComboBox
        thisItem.AutoQuote = True
        ' IncrementComboIndex is called once with (True, True) before the options are added, and
        ' each SetComboBoxData call then takes its last argument from IncrementComboIndex(False,
        ' False), evaluated in the order the options are listed.
        IncrementComboIndex(True, True)
        ' The choice labelled as the default passes the value "0", and the current-repair choice
        ' passes "1".
        SetComboBoxData(thisItem.ComboBoxItems, "Wait for all repairs (default)", "0", IncrementComboIndex(False, False))
        SetComboBoxData(thisItem.ComboBoxItems, "Wait for the current repair", "1", IncrementComboIndex(False, False))
        thisItem.ForceTextValueColorToSwitchColor = True
        thisItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        thisItem.SyntaxPosition = computedSyntaxPos
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr) = thisItem

        Dim hlpItem As MyCommandItem
        ' The Help entry starts from Nothing rather than from InitializeMyCommandItem, so every
        ' field not set below keeps its type default.
        hlpItem = Nothing
        countr += 1
        computedSyntaxPos += 1
        hlpItem.Index = countr
        hlpItem.DisplayName = "Help"
        hlpItem.Switch = ""
        hlpItem.ExecuteOnDBLClick = True
        hlpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        hlpItem.IsHelpItem = True
        hlpItem.SyntaxPosition = computedSyntaxPos
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr) = hlpItem

        ' Three slots leave countr at 2, so Count is 3.
        thisCollection.Count = countr + 1

        InitializeFSUtilRepairWaitData = thisCollection
    End Function

End Module
