''' <summary>
''' Builds the property level of the DFSUtil command tree as one MyCommandItemCollection of twelve
''' entries. Eleven entries each hold a child collection built by its own initializer, and a Help
''' entry closes the list. On entry it raises the shared globalNextSyntaxPosition_ by one, so these
''' entries and every child built during the nested calls see the deeper position. On exit it lowers
''' the counter again, leaving the caller's value as it was. Each child initializer must balance the
''' counter the same way, because the Help entry reads it only after all the nested calls have
''' returned.
''' </summary>
Module Initialize_DFSUtil_Property_Data
    Public Function InitializeDFSUtilPropertyData() As MyCommandItemCollection
        Dim Item As MyCommandItemCollection
        ' True here marks a choice level; the field-list builders that end each branch set it
        ' False and also set IsEndOfBranch.
        Item.ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside the index range 0 to Count-1, so no entry index is held when the
        ' collection is first returned.
        Item.CurrentlySelectedItemIndex = -1
        ' CIndex1 starts one below the first slot. Each block increments it and then uses ReDim
        ' Preserve to grow Item.Item to CIndex1+1 elements, so CIndex1 is always the new last
        ' slot.
        Dim CIndex1 As Integer = -1

        ' If the counter is 0 before this call, every entry here gets position 1. A child such as
        ' InitializeDFSUtilPropertyInSiteData then runs while the counter is 1, raises it to 2 for
        ' its own entries, and puts it back to 1 before returning.
        globalNextSyntaxPosition_ += 1
        CIndex1 = CIndex1 + 1
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1).DisplayName = "Site Costing"
        Item.Item(CIndex1).Description = "Display or modify site costing for a namespace"
        Item.Item(CIndex1).SyntaxPosition = globalNextSyntaxPosition_
        Item.Item(CIndex1).Switch = "sitecosting"
        Item.Item(CIndex1).Index = CIndex1
        ' The child collection is built at this point, so its positions come from the counter as
        ' it stands during this call.
        Item.Item(CIndex1).SubCommandsCollection = InitializeDFSUtilPropertySiteCostingData()

        CIndex1 = CIndex1 + 1
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1).DisplayName = "Root Scalability"
        Item.Item(CIndex1).Description = "Display or modify a namsespace polling mode"
        Item.Item(CIndex1).SyntaxPosition = globalNextSyntaxPosition_
        Item.Item(CIndex1).Switch = "rootscalability"
        Item.Item(CIndex1).Index = CIndex1
        Item.Item(CIndex1).SubCommandsCollection = InitializeDFSUtilPropertyRootScalabilityData()

        CIndex1 = CIndex1 + 1
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1).DisplayName = "ABE"
        Item.Item(CIndex1).Description = "Enable, Disable or View the Access Based Enumeration (ABE) property of a namespace"
        Item.Item(CIndex1).SyntaxPosition = globalNextSyntaxPosition_
        Item.Item(CIndex1).Switch = "abe"
        Item.Item(CIndex1).Index = CIndex1
        Item.Item(CIndex1).SubCommandsCollection = InitializeDFSUtilPropertyABEData()

        CIndex1 = CIndex1 + 1
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1).DisplayName = "In Site"
        Item.Item(CIndex1).Description = "Display or modify the in-site property"
        Item.Item(CIndex1).SyntaxPosition = globalNextSyntaxPosition_
        Item.Item(CIndex1).Switch = "insite"
        Item.Item(CIndex1).Index = CIndex1
        Item.Item(CIndex1).SubCommandsCollection = InitializeDFSUtilPropertyInSiteData()

        CIndex1 = CIndex1 + 1
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1).DisplayName = "Target Failback"
        Item.Item(CIndex1).Description = "Display or modify client fail back"
        Item.Item(CIndex1).SyntaxPosition = globalNextSyntaxPosition_
        Item.Item(CIndex1).Switch = "targetfailback"
        Item.Item(CIndex1).Index = CIndex1
        Item.Item(CIndex1).SubCommandsCollection = InitializeDFSUtilPropertyTargetFailbackData()

        CIndex1 = CIndex1 + 1
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1).DisplayName = "Security Desc"
        Item.Item(CIndex1).Description = "Set or Get Security Information on a folder"
        Item.Item(CIndex1).SyntaxPosition = globalNextSyntaxPosition_
        Item.Item(CIndex1).Switch = "sd"
        Item.Item(CIndex1).Index = CIndex1
        Item.Item(CIndex1).SubCommandsCollection = InitializeDFSUtilPropertySecurityDescriptorData()


        CIndex1 = CIndex1 + 1
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1).DisplayName = "State"
        Item.Item(CIndex1).Description = "Display or modify a folder target or namespace server"
        Item.Item(CIndex1).SyntaxPosition = globalNextSyntaxPosition_
        Item.Item(CIndex1).Switch = "state"
        Item.Item(CIndex1).Index = CIndex1
        Item.Item(CIndex1).SubCommandsCollection = InitializeDFSUtilPropertyStateData()


        CIndex1 = CIndex1 + 1
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1).DisplayName = "TTL"
        Item.Item(CIndex1).Description = "Display or change client referral caching"
        Item.Item(CIndex1).SyntaxPosition = globalNextSyntaxPosition_
        Item.Item(CIndex1).Switch = "ttl"
        Item.Item(CIndex1).Index = CIndex1
        Item.Item(CIndex1).SubCommandsCollection = InitializeDFSUtilPropertyTTLData()


        CIndex1 = CIndex1 + 1
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1).DisplayName = "Priority Rank"
        Item.Item(CIndex1).Description = "Display or change the ordering method"
        Item.Item(CIndex1).SyntaxPosition = globalNextSyntaxPosition_
        Item.Item(CIndex1).Switch = "priorityrank"
        Item.Item(CIndex1).Index = CIndex1
        Item.Item(CIndex1).SubCommandsCollection = InitializeDFSUtilPropertyPriorityRankData()


        CIndex1 = CIndex1 + 1
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1).DisplayName = "Priority Class"
        Item.Item(CIndex1).Description = "Display or change a target priority"
        Item.Item(CIndex1).SyntaxPosition = globalNextSyntaxPosition_
        Item.Item(CIndex1).Switch = "priorityclass"
        Item.Item(CIndex1).Index = CIndex1
        Item.Item(CIndex1).SubCommandsCollection = InitializeDFSUtilPropertyPriorityClassData()

        CIndex1 = CIndex1 + 1
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1).DisplayName = "Comment"
        Item.Item(CIndex1).Description = "Set or display the comment for a namespace or link"
        Item.Item(CIndex1).SyntaxPosition = globalNextSyntaxPosition_
        Item.Item(CIndex1).Switch = "comment"
        Item.Item(CIndex1).Index = CIndex1
        Item.Item(CIndex1).SubCommandsCollection = InitializeDFSUtilPropertyCommentData()

        ' Help has no SubCommandsCollection and closes the list. Its position is read after eleven
        ' nested builders have run, so a child that left the counter changed would shift this
        ' value.
        CIndex1 = CIndex1 + 1
        ReDim Preserve Item.Item(CIndex1)
        Item.Item(CIndex1).DisplayName = "Help"
        Item.Item(CIndex1).SyntaxPosition = globalNextSyntaxPosition_
        Item.Item(CIndex1).Switch = "/?"
        Item.Item(CIndex1).ExecuteOnDBLClick = True
        Item.Item(CIndex1).Index = CIndex1

        ' Undoes the increment at the top and restores the caller's counter; without it, every
        ' later sibling in the caller would be placed one position deeper.
        globalNextSyntaxPosition_ -= 1

        ' Twelve entries leave CIndex1 at 11, so Count is 12, which matches the array length after
        ' the last ReDim Preserve.
        Item.Count = CIndex1 + 1

        Return Item
    End Function

End Module
