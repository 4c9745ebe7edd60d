''' <summary>
''' Builds the field list for displaying a priority setting: two required, auto-quoted textboxes for
''' the namespace or link path and the target share, a verbose checkbox, and Help. Both the
''' priority-rank level and the priority-class level call it, so a change here affects both Display
''' branches. It numbers its items from a local copy of globalNextSyntaxPosition_ and never writes
''' the global.
''' </summary>
Module Initialize_DFSUtil_Property_PriorityRank_Display_Data
    Public Function InitializeDFSUtilPropertyPriorityRankDisplayData() As MyCommandItemCollection
        Dim Item As MyCommandItemCollection
        Item.ExtractDataOfSelectedItemOnly = False
        Item.IsEndOfBranch = True
        Item.CurrentlySelectedItemIndex = -1
        Dim myitem As New MyCommandItem
        Dim CIndex1 As Integer = -1

        Dim mySyntaxPositioN_ As Integer
        ' If the counter is 2, the two paths get positions 3 and 4, verbose gets 5, and Help gets
        ' 6.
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

        ' This second textbox is also marked required, so the list has two mandatory fields before
        ' the checkbox.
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


        ' Removing or reordering a block here shifts the positions of every item after it in both
        ' Display branches.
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

        ' Four items leave CIndex1 at 3, so Count is 4.
        Item.Count = CIndex1 + 1

        Return Item
    End Function

End Module
