''' <summary>
''' Builds the In-Site choice level: three actions and a Help entry, with each action leading to a
''' field list from InitializeDFSUtilPropertyInSiteViewData. It raises globalNextSyntaxPosition_ for
''' its own entries and restores it before returning, so the fields in that list sit one position
''' past these choices.
''' </summary>
Module Initialize_DFSUtil_Property_InSite_Data
    Public Function InitializeDFSUtilPropertyInSiteData() As MyCommandItemCollection
        Dim Item As MyCommandItemCollection
        Item.ExtractDataOfSelectedItemOnly = True
        Item.CurrentlySelectedItemIndex = -1
        Dim CIndex1 As Integer = -1

        globalNextSyntaxPosition_ += 1
        CIndex1 = CIndex1 + 1
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1).DisplayName = "View State"
        Item.Item(CIndex1).Description = "Display whether the In-Site property is enabled"
        Item.Item(CIndex1).SyntaxPosition = globalNextSyntaxPosition_
        Item.Item(CIndex1).Switch = ""
        Item.Item(CIndex1).Index = CIndex1
        ' Enable and Disable below call the same builder again, and each stores the collection
        ' returned by its own call. The counter does not change between the three calls, so all
        ' three lists carry identical positions.
        Item.Item(CIndex1).SubCommandsCollection = InitializeDFSUtilPropertyInSiteViewData()

        CIndex1 = CIndex1 + 1
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1).DisplayName = "Enable"
        Item.Item(CIndex1).Description = "Enable the In-Site property of a namespace or folder"
        Item.Item(CIndex1).SyntaxPosition = globalNextSyntaxPosition_
        Item.Item(CIndex1).Switch = "enable"
        Item.Item(CIndex1).Index = CIndex1
        Item.Item(CIndex1).SubCommandsCollection = InitializeDFSUtilPropertyInSiteViewData()

        CIndex1 = CIndex1 + 1
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1).DisplayName = "Disable"
        Item.Item(CIndex1).Description = "Disable the In-Site property of a namespace or folder"
        Item.Item(CIndex1).SyntaxPosition = globalNextSyntaxPosition_
        Item.Item(CIndex1).Switch = "disable"
        Item.Item(CIndex1).Index = CIndex1
        Item.Item(CIndex1).SubCommandsCollection = InitializeDFSUtilPropertyInSiteViewData()

        CIndex1 = CIndex1 + 1
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1).DisplayName = "Help"
        Item.Item(CIndex1).SyntaxPosition = globalNextSyntaxPosition_
        Item.Item(CIndex1).Switch = "/?"
        Item.Item(CIndex1).ExecuteOnDBLClick = True
        Item.Item(CIndex1).Index = CIndex1
        ' Restores the counter raised at the start; the Help entry above has already read the
        ' raised value.
        globalNextSyntaxPosition_ -= 1

        Item.Count = CIndex1 + 1

        Return Item
    End Function

End Module
