''' <summary>
''' Builds the field list for setting a priority rank: two required, auto-quoted path textboxes, a
''' required Rank textbox, a verbose checkbox, and Help. Positions run consecutively from one past
''' globalNextSyntaxPosition_, counted in a local copy so the global is left as the caller set it.
''' </summary>
Module Initialize_DFSUtil_Property_PriorityRank_Set_Data

    Public Function InitializeDFSUtilPropertyPriorityRankSetData() As MyCommandItemCollection
        Dim Item As MyCommandItemCollection
        Item.ExtractDataOfSelectedItemOnly = False
        Item.IsEndOfBranch = True
        Item.CurrentlySelectedItemIndex = -1
        Dim myitem As New MyCommandItem
        Dim CIndex1 As Integer = -1

        Dim mySyntaxPositioN_ As Integer
        ' With the counter at 2, the namespace path gets 3, the share gets 4, Rank gets 5, verbose
        ' gets 6, and Help gets 7.
        mySyntaxPositioN_ = globalNextSyntaxPosition_
        myitem = InitializeMyCommandItem()
        CIndex1 = CIndex1 + 1
        mySyntaxPositioN_ = mySyntaxPositioN_ + 1
        myitem.Index = CIndex1
        myitem.DisplayName = "UNC path of DFS namespace or DFS link"
        myitem.InputControlType = InputControlTypeEnum.Textbox
        myitem.IsRequired = True
        myitem.AutoQuote = True
        myitem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myitem.SyntaxPosition = mySyntaxPositioN_
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1) = myitem

        ' As with the first field, myitem is reassigned from InitializeMyCommandItem before its
        ' properties are set.
        myitem = InitializeMyCommandItem()
        CIndex1 = CIndex1 + 1
        mySyntaxPositioN_ = mySyntaxPositioN_ + 1
        myitem.Index = CIndex1
        myitem.DisplayName = "UNC path to share on the target server"
        myitem.InputControlType = InputControlTypeEnum.Textbox
        myitem.IsRequired = True
        myitem.AutoQuote = True
        myitem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myitem.SyntaxPosition = mySyntaxPositioN_
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1) = myitem

        myitem = InitializeMyCommandItem()
        CIndex1 = CIndex1 + 1
        mySyntaxPositioN_ = mySyntaxPositioN_ + 1
        myitem.Index = CIndex1
        ' Rank is taken as free text and auto-quoted like the paths; this function does no numeric
        ' check on it.
        myitem.DisplayName = "Rank"
        myitem.InputControlType = InputControlTypeEnum.Textbox
        myitem.IsRequired = True
        myitem.AutoQuote = True
        myitem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myitem.SyntaxPosition = mySyntaxPositioN_
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1) = myitem


        ' The checkbox sets a switch, while IsRequired and AutoQuote keep the values from
        ' InitializeMyCommandItem.
        myitem = InitializeMyCommandItem()
        CIndex1 = CIndex1 + 1
        mySyntaxPositioN_ = mySyntaxPositioN_ + 1
        myitem.Index = CIndex1
        myitem.DisplayName = "Show additional information"
        myitem.Switch = "verbose"
        myitem.InputControlType = InputControlTypeEnum.CheckBox
        myitem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myitem.SyntaxPosition = mySyntaxPositioN_
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1) = myitem

        ' Help gets the next position after the checkbox and is marked with IsHelpItem and the
        ' help background colour.
        Dim CHelpItem As New MyCommandItem
        CIndex1 = CIndex1 + 1
        mySyntaxPositioN_ = mySyntaxPositioN_ + 1
        CHelpItem.Index = CIndex1
        CHelpItem.DisplayName = "Help"
        CHelpItem.Switch = "/?"
        CHelpItem.ExecuteOnDBLClick = True
        CHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        CHelpItem.IsHelpItem = True
        CHelpItem.SyntaxPosition = mySyntaxPositioN_
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1) = CHelpItem

        ' Five items leave CIndex1 at 4, so Count is 5.
        Item.Count = CIndex1 + 1

        Return Item
    End Function

End Module
