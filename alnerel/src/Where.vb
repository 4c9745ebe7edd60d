Module Where

    Public Function InitializeWhereData() As MyCommandItemCollection

        Dim myCommandItemCollection_1 As MyCommandItemCollection
        '=======================================================================
        With myCommandItemCollection_1
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With
        '=======================================================================
        Dim myCommandItem_1 As New MyCommandItem
        '=======================================================================
        Dim index_ As Integer = -1
        Dim nextSyntaxPosition As Integer = 1
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        index_ = index_ + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With myCommandItem_1
            .Index = index_
            .DisplayName = "Recursively Search Directory"
            .Switch = "/r"
            .BrowseDialogType = alnerel.BrowseDialogTypeStruct.Folder
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = alnerel.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        '=======================================================================
        index_ = index_ + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '=======================================================================
        With myCommandItem_1
            .Index = index_
            .DisplayName = "Return Exit Code Only"
            .Switch = "/q"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = alnerel.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        '=======================================================================

        '=======================================================================
        index_ = index_ + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '=======================================================================
        With myCommandItem_1
            .Index = index_
            .DisplayName = "Display Matched File Name In Double Quotes"
            .Switch = "/f"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = alnerel.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        '=======================================================================
        index_ = index_ + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '=======================================================================
        With myCommandItem_1
            .Index = index_
            .DisplayName = "Display File Size And Last Modified Date And Time"
            .Switch = "/t"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = alnerel.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        '=======================================================================
        index_ = index_ + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '=======================================================================
        With myCommandItem_1
            .Index = index_
            .DisplayName = "Search Pattern"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = alnerel.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        Dim myCommandItem_Help As New MyCommandItem
        '=======================================================================
        '=======================================================================
        index_ = index_ + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '=======================================================================
        With myCommandItem_Help
            .Index = index_
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = alnerel.globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_Help
        '=======================================================================
        myCommandItemCollection_1.Count = index_ + 1
        '=======================================================================
        InitializeWhereData = myCommandItemCollection_1
        '=======================================================================

    End Function
End Module
