''' <summary>
''' Builds the field list that ends the In-Site branch: one required, auto-quoted textbox for the
''' path, followed by a Help entry. It copies globalNextSyntaxPosition_ into a local and numbers its
''' items upward from that copy without writing the global back, so the callers' raise-and-restore
''' pairing is unaffected.
''' </summary>
Module Initialize_DFSUtil_Property_InSite_View_Data
    Public Function InitializeDFSUtilPropertyInSiteViewData() As MyCommandItemCollection
        Dim Item As MyCommandItemCollection
        Item.ExtractDataOfSelectedItemOnly = False
        Item.IsEndOfBranch = True
        Item.CurrentlySelectedItemIndex = -1
        Dim myitem As New MyCommandItem
        Dim CIndex1 As Integer = -1

        Dim mySyntaxPositioN_ As Integer
        ' If the counter is 2 here, the textbox gets position 3 and Help gets 4.
        mySyntaxPositioN_ = globalNextSyntaxPosition_
        myitem = InitializeMyCommandItem()
        CIndex1 = CIndex1 + 1
        mySyntaxPositioN_ = mySyntaxPositioN_ + 1
        myitem.Index = CIndex1
        myitem.DisplayName = "UNC path of namespace or link"
        myitem.InputControlType = InputControlTypeEnum.Textbox
        myitem.IsRequired = True
        myitem.AutoQuote = True
        myitem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myitem.SyntaxPosition = mySyntaxPositioN_
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1) = myitem

        ' This Help item is created with New rather than InitializeMyCommandItem, and it gets
        ' IsHelpItem and the help background colour, which the Help entries at the choice levels
        ' do not set.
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

        Item.Count = CIndex1 + 1

        Return Item
    End Function

End Module
