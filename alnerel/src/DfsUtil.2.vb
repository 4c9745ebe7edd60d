''' <summary>
''' Builds the option trees for a group of DFSUtil command screens, each function returning a
''' MyCommandItemCollection that holds the fields or choices for one level. Two shapes appear:
''' branch builders set ExtractDataOfSelectedItemOnly and give every choice the same SyntaxPosition,
''' while leaf builders set IsEndOfBranch and number their fields one after another. The shared
''' counter globalNextSyntaxPosition_ links the two shapes. A branch raises it by one, calls its
''' child builders while it is raised so their fields start just past the branch's position, and
''' then lowers it again before returning. Leaf builders only read the counter, so their positions
''' depend on the value current when they are called, and every collection ends with a Help entry
''' using the /? switch.
''' </summary>
Module Initialize_DFSUtil_Diagnostics_View_DFS_Dirs_Data
    ''' <summary>
    ''' Leaf builder returning four entries: a required Drive text box, two checkbox switches and
    ''' Help. Positions count up from the shared counter, which is left unchanged. If
    ''' globalNextSyntaxPosition_ is 2 on entry, Drive gets 3, removereparse 4, verbose 5 and Help
    ''' 6, and Count ends at 4.
    ''' </summary>
    Public Function InitializeDFSUtilDiagnosticsViewDFSDirsData() As MyCommandItemCollection
        Dim tempMyCommandItemCollection As New MyCommandItemCollection
        ' Leaf collections set this False and IsEndOfBranch True, while the branch collections
        ' further down set it True and leave IsEndOfBranch unset; that pairing is what separates
        ' the two shapes here.
        tempMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        tempMyCommandItemCollection.IsEndOfBranch = True
        ' Starts at -1, one below the first valid index 0, in every collection built in this file.
        tempMyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tempMyCommandItem As New MyCommandItem
        ' Starts at -1 so the first increment yields index 0. After the last entry it equals the
        ' highest array index, which is why Count is set to tempIndex + 1.
        Dim tempIndex As Integer = -1
        With tempMyCommandItemCollection
            ' This is a local copy of the shared counter. Increments to it never touch
            ' globalNextSyntaxPosition_, so the caller sees the same value after this function
            ' returns.
            Dim tempSyntaxPosition As Integer = globalNextSyntaxPosition_
            'Item 0
            tempMyCommandItem = InitializeMyCommandItem()
            tempIndex += 1
            ' The increment comes before the assignment, so the first field sits one past the
            ' counter value read on entry.
            tempSyntaxPosition += 1
            ' Index mirrors the array slot, so .Item(i).Index equals i for every entry in the
            ' collection.
            tempMyCommandItem.Index = tempIndex
            tempMyCommandItem.DisplayName = "Drive"
            tempMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
            tempMyCommandItem.IsRequired = True
            tempMyCommandItem.AutoQuote = True
            ' Every field and choice in this file that sets a background uses this group colour,
            ' except the leaf Help entries, which use the help colour.
            tempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tempMyCommandItem.SyntaxPosition = tempSyntaxPosition
            ' ReDim Preserve grows the array by one slot and keeps the entries already stored.
            ' Each grow is followed at once by filling the new slot, so no slot stays empty.
            ReDim Preserve .Item(tempIndex)
            .Item(tempIndex) = tempMyCommandItem
            'Item 1
            tempMyCommandItem = InitializeMyCommandItem()
            tempIndex += 1
            tempSyntaxPosition += 1
            tempMyCommandItem.Index = tempIndex
            tempMyCommandItem.DisplayName = "Remove all reparse directories"
            ' Checkbox entries carry a Switch keyword and no IsRequired flag. The text-box fields
            ' in the same collection have no Switch.
            tempMyCommandItem.Switch = "removereparse"
            tempMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
            tempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tempMyCommandItem.SyntaxPosition = tempSyntaxPosition
            ReDim Preserve .Item(tempIndex)
            .Item(tempIndex) = tempMyCommandItem
            'Item 2
            tempMyCommandItem = InitializeMyCommandItem()
            tempIndex += 1
            tempSyntaxPosition += 1
            tempMyCommandItem.Index = tempIndex
            tempMyCommandItem.DisplayName = "Verbose"
            tempMyCommandItem.Switch = "verbose"
            tempMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
            tempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tempMyCommandItem.SyntaxPosition = tempSyntaxPosition
            ReDim Preserve .Item(tempIndex)
            .Item(tempIndex) = tempMyCommandItem
            'Help item
            Dim tempHelpItem As New MyCommandItem
            tempIndex += 1
            ' Help takes the position after the last field, so it is last in syntax order as well
            ' as last in the array.
            tempSyntaxPosition += 1
            tempHelpItem.Index = tempIndex
            tempHelpItem.DisplayName = "Help"
            tempHelpItem.Switch = "/?"
            ' In this file ExecuteOnDBLClick is set only on Help entries.
            tempHelpItem.ExecuteOnDBLClick = True
            tempHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            tempHelpItem.IsHelpItem = True
            tempHelpItem.SyntaxPosition = tempSyntaxPosition
            ReDim Preserve .Item(tempIndex)
            .Item(tempIndex) = tempHelpItem
            ' Count is written once, after every slot is filled. With Drive, two switches and
            ' Help, tempIndex is 3, giving 4.
            .Count = tempIndex + 1
        End With
        Return tempMyCommandItemCollection
    End Function
End Module

Module Initialize_DFSUtil_Diagnostics_View_DFS_Path_Data
    ''' <summary>
    ''' Leaf with a single required DFS Path text box and Help. From an entry counter of n they take
    ''' positions n+1 and n+2, and Count is 2.
    ''' </summary>
    Public Function InitializeDFSUtilDiagnosticsViewDFSPathData() As MyCommandItemCollection
        Dim tempMyCommandItemCollection As New MyCommandItemCollection
        tempMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        tempMyCommandItemCollection.IsEndOfBranch = True
        tempMyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tempMyCommandItem As New MyCommandItem
        Dim tempIndex As Integer = -1
        With tempMyCommandItemCollection
            Dim tempSyntaxPosition As Integer = globalNextSyntaxPosition_
            'Item 0
            tempMyCommandItem = InitializeMyCommandItem()
            tempIndex += 1
            tempSyntaxPosition += 1
            tempMyCommandItem.Index = tempIndex
            tempMyCommandItem.DisplayName = "DFS Path"
            tempMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
            tempMyCommandItem.IsRequired = True
            tempMyCommandItem.AutoQuote = True
            tempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tempMyCommandItem.SyntaxPosition = tempSyntaxPosition
            ReDim Preserve .Item(tempIndex)
            .Item(tempIndex) = tempMyCommandItem
            'Help item
            Dim tempHelpItem As New MyCommandItem
            tempIndex += 1
            tempSyntaxPosition += 1
            tempHelpItem.Index = tempIndex
            tempHelpItem.DisplayName = "Help"
            tempHelpItem.Switch = "/?"
            tempHelpItem.ExecuteOnDBLClick = True
            tempHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            tempHelpItem.IsHelpItem = True
            tempHelpItem.SyntaxPosition = tempSyntaxPosition
            ReDim Preserve .Item(tempIndex)
            .Item(tempIndex) = tempHelpItem
            ' tempIndex ends at 1 after the path field and Help, so Count is 2.
            .Count = tempIndex + 1
        End With
        Return tempMyCommandItemCollection
    End Function
End Module

Module Initialize_DFSUtil_Domain_Data
    ''' <summary>
    ''' Same two-entry shape as the DFS Path builder, with Domain as the only required text box.
    ''' </summary>
    Public Function InitializeDFSUtilDomainData() As MyCommandItemCollection
        Dim tempMyCommandItemCollection As New MyCommandItemCollection
        tempMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        tempMyCommandItemCollection.IsEndOfBranch = True
        tempMyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tempMyCommandItem As New MyCommandItem
        Dim tempIndex As Integer = -1
        With tempMyCommandItemCollection
            Dim tempSyntaxPosition As Integer = globalNextSyntaxPosition_
            'Item 0
            tempMyCommandItem = InitializeMyCommandItem()
            tempIndex += 1
            tempSyntaxPosition += 1
            tempMyCommandItem.Index = tempIndex
            tempMyCommandItem.DisplayName = "Domain"
            tempMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
            tempMyCommandItem.IsRequired = True
            tempMyCommandItem.AutoQuote = True
            tempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tempMyCommandItem.SyntaxPosition = tempSyntaxPosition
            ReDim Preserve .Item(tempIndex)
            .Item(tempIndex) = tempMyCommandItem
            'Help item
            Dim tempHelpItem As New MyCommandItem
            tempIndex += 1
            tempSyntaxPosition += 1
            tempHelpItem.Index = tempIndex
            tempHelpItem.DisplayName = "Help"
            tempHelpItem.Switch = "/?"
            tempHelpItem.ExecuteOnDBLClick = True
            tempHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            tempHelpItem.IsHelpItem = True
            tempHelpItem.SyntaxPosition = tempSyntaxPosition
            ReDim Preserve .Item(tempIndex)
            .Item(tempIndex) = tempHelpItem
            ' One field plus Help gives Count 2.
            .Count = tempIndex + 1
        End With
        Return tempMyCommandItemCollection
    End Function
End Module

Module Initialize_DFSUtil_Link_Add_Data
    ''' <summary>
    ''' Leaf for adding a link, with five entries: two required UNC path boxes, a restore checkbox,
    ''' an optional Comment box and Help. Positions follow entry order. From a counter of 4, the
    ''' link path is 5, the target share 6, restore 7, Comment 8 and Help 9.
    ''' </summary>
    Public Function InitializeDFSUtilLinkAddData() As MyCommandItemCollection
        Dim tempMyCommandItemCollection As New MyCommandItemCollection
        tempMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        tempMyCommandItemCollection.IsEndOfBranch = True
        tempMyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tempMyCommandItem As New MyCommandItem
        Dim tempIndex As Integer = -1
        With tempMyCommandItemCollection
            Dim tempSyntaxPosition As Integer = globalNextSyntaxPosition_
            'Item 0
            tempMyCommandItem = InitializeMyCommandItem()
            tempIndex += 1
            tempSyntaxPosition += 1
            tempMyCommandItem.Index = tempIndex
            tempMyCommandItem.DisplayName = "UNC path of the link to be created (DFS Path)"
            tempMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
            tempMyCommandItem.IsRequired = True
            tempMyCommandItem.AutoQuote = True
            tempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tempMyCommandItem.SyntaxPosition = tempSyntaxPosition
            ReDim Preserve .Item(tempIndex)
            .Item(tempIndex) = tempMyCommandItem
            'Item 1
            tempMyCommandItem = InitializeMyCommandItem()
            tempIndex += 1
            tempSyntaxPosition += 1
            tempMyCommandItem.Index = tempIndex
            ' VB string literals have no escape sequences, so the backslashes in this label are
            ' shown exactly as written.
            tempMyCommandItem.DisplayName = "UNC path to the share on the target server (\\server\sharepath)"
            tempMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
            tempMyCommandItem.IsRequired = True
            tempMyCommandItem.AutoQuote = True
            tempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tempMyCommandItem.SyntaxPosition = tempSyntaxPosition
            ReDim Preserve .Item(tempIndex)
            .Item(tempIndex) = tempMyCommandItem
            'Item 2
            tempMyCommandItem = InitializeMyCommandItem()
            tempIndex += 1
            tempSyntaxPosition += 1
            tempMyCommandItem.Index = tempIndex
            tempMyCommandItem.DisplayName = "Restore"
            tempMyCommandItem.Switch = "restore"
            tempMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
            tempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tempMyCommandItem.SyntaxPosition = tempSyntaxPosition
            ReDim Preserve .Item(tempIndex)
            .Item(tempIndex) = tempMyCommandItem
            'Item 3
            tempMyCommandItem = InitializeMyCommandItem()
            tempIndex += 1
            tempSyntaxPosition += 1
            tempMyCommandItem.Index = tempIndex
            tempMyCommandItem.DisplayName = "Comment"
            tempMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
            ' This Comment box is the only text box in the file with AutoQuote but no IsRequired.
            ' That sets it apart from the two path boxes above it.
            tempMyCommandItem.AutoQuote = True
            tempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tempMyCommandItem.SyntaxPosition = tempSyntaxPosition
            ReDim Preserve .Item(tempIndex)
            .Item(tempIndex) = tempMyCommandItem
            'Help item
            Dim tempHelpItem As New MyCommandItem
            tempIndex += 1
            tempSyntaxPosition += 1
            tempHelpItem.Index = tempIndex
            tempHelpItem.DisplayName = "Help"
            tempHelpItem.Switch = "/?"
            tempHelpItem.ExecuteOnDBLClick = True
            tempHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            tempHelpItem.IsHelpItem = True
            tempHelpItem.SyntaxPosition = tempSyntaxPosition
            ReDim Preserve .Item(tempIndex)
            .Item(tempIndex) = tempHelpItem
            ' tempIndex ends at 4 after four fields and Help, so Count is 5.
            .Count = tempIndex + 1
        End With
        Return tempMyCommandItemCollection
    End Function
End Module

Module Initialize_DFSUtil_Link_Data
    ''' <summary>
    ''' Branch builder for link operations, with four choices plus Help, each choice pointing to its
    ''' own child collection. It raises the shared counter by one around the child calls and
    ''' restores it before returning, so the net change to globalNextSyntaxPosition_ is zero.
    ''' </summary>
    Public Function InitializeDFSUtilLinkData() As MyCommandItemCollection
        Dim tempMyCommandItemCollection As New MyCommandItemCollection
        ' True here, with no IsEndOfBranch, marks this as a branch of alternatives rather than a
        ' page of fields.
        tempMyCommandItemCollection.ExtractDataOfSelectedItemOnly = True
        tempMyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tempIndex As Integer = -1
        ' The counter is raised before any child builder runs, so the children number their fields
        ' from one past this level. For example, an entry value of 3 becomes 4. Every choice here
        ' gets 4, and InitializeDFSUtilLinkAddData, reading 4, numbers its entries 5 to 9.
        globalNextSyntaxPosition_ += 1
        tempIndex += 1
        ' From here on, fields are set directly on the newly added array slot instead of on a
        ' separate object that is then stored.
        ReDim Preserve tempMyCommandItemCollection.Item(tempIndex)
        tempMyCommandItemCollection.Item(tempIndex).DisplayName = "View Info"
        tempMyCommandItemCollection.Item(tempIndex).Description = "Display information about a link (folder) and link (folder) targets"
        ' Every choice at this level gets the same position, the raised counter value. In leaves,
        ' by contrast, each field gets its own position.
        tempMyCommandItemCollection.Item(tempIndex).SyntaxPosition = globalNextSyntaxPosition_
        tempMyCommandItemCollection.Item(tempIndex).Switch = ""
        tempMyCommandItemCollection.Item(tempIndex).Index = tempIndex
        ' View Info takes its fields from InitializeDFSUtilPropertyTTLDisplayData, the same
        ' builder used by the Display choice of the comment branch. The call runs while the
        ' counter is raised.
        tempMyCommandItemCollection.Item(tempIndex).SubCommandsCollection = InitializeDFSUtilPropertyTTLDisplayData()
        tempIndex += 1
        ReDim Preserve tempMyCommandItemCollection.Item(tempIndex)
        tempMyCommandItemCollection.Item(tempIndex).DisplayName = "Add"
        tempMyCommandItemCollection.Item(tempIndex).Description = "Add a folder (link) to a namespace"
        tempMyCommandItemCollection.Item(tempIndex).SyntaxPosition = globalNextSyntaxPosition_
        tempMyCommandItemCollection.Item(tempIndex).Switch = "add"
        tempMyCommandItemCollection.Item(tempIndex).Index = tempIndex
        ' The child collection is built now, while the counter is raised. If it were called after
        ' the decrement below, every position in it would shift down by one.
        tempMyCommandItemCollection.Item(tempIndex).SubCommandsCollection = InitializeDFSUtilLinkAddData()
        tempIndex += 1
        ReDim Preserve tempMyCommandItemCollection.Item(tempIndex)
        tempMyCommandItemCollection.Item(tempIndex).DisplayName = "Remove"
        tempMyCommandItemCollection.Item(tempIndex).Description = "Delete a folder (link) and any associated folder targets (link targets)"
        tempMyCommandItemCollection.Item(tempIndex).SyntaxPosition = globalNextSyntaxPosition_
        tempMyCommandItemCollection.Item(tempIndex).Switch = "remove"
        tempMyCommandItemCollection.Item(tempIndex).Index = tempIndex
        ' Remove's leaf is also built inside the raised window, so its path field sits one past
        ' this level.
        tempMyCommandItemCollection.Item(tempIndex).SubCommandsCollection = InitializeDFSUtilLinkRemoveData()
        tempIndex += 1
        ReDim Preserve tempMyCommandItemCollection.Item(tempIndex)
        tempMyCommandItemCollection.Item(tempIndex).DisplayName = "Move"
        tempMyCommandItemCollection.Item(tempIndex).Description = "Move a folder to another location in a namespace"
        tempMyCommandItemCollection.Item(tempIndex).SyntaxPosition = globalNextSyntaxPosition_
        tempMyCommandItemCollection.Item(tempIndex).Switch = "move"
        tempMyCommandItemCollection.Item(tempIndex).Index = tempIndex
        tempMyCommandItemCollection.Item(tempIndex).SubCommandsCollection = InitializeDFSUtilLinkMoveData()
        'Help item
        tempIndex += 1
        ' This Help entry sets neither PermanentBgColor nor IsHelpItem, unlike the Help entries
        ' made by the leaf builders.
        ReDim Preserve tempMyCommandItemCollection.Item(tempIndex)
        tempMyCommandItemCollection.Item(tempIndex).DisplayName = "Help"
        tempMyCommandItemCollection.Item(tempIndex).SyntaxPosition = globalNextSyntaxPosition_
        tempMyCommandItemCollection.Item(tempIndex).Switch = "/?"
        tempMyCommandItemCollection.Item(tempIndex).ExecuteOnDBLClick = True
        tempMyCommandItemCollection.Item(tempIndex).Index = tempIndex
        ' Restores the counter to its entry value, and it has to come after the last child call.
        ' Leaving it out would make every builder called later number its positions one too high.
        globalNextSyntaxPosition_ -= 1
        ' Four choices plus Help leave tempIndex at 4, so Count is 5.
        tempMyCommandItemCollection.Count = tempIndex + 1
        Return tempMyCommandItemCollection
    End Function
End Module

Module Initialize_DFSUtil_Link_Move_Data
    ''' <summary>
    ''' Leaf for moving a folder: required old and new DFS path boxes, a replace checkbox and Help.
    ''' They are numbered one after another from the counter read on entry.
    ''' </summary>
    Public Function InitializeDFSUtilLinkMoveData() As MyCommandItemCollection
        Dim tempMyCommandItemCollection As New MyCommandItemCollection
        tempMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        tempMyCommandItemCollection.IsEndOfBranch = True
        tempMyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tempMyCommandItem As New MyCommandItem
        Dim tempIndex As Integer = -1
        With tempMyCommandItemCollection
            ' The counter is only read here, so from an entry value of n, Old DFS Path gets n+1,
            ' New DFS Path n+2, replace n+3 and Help n+4.
            Dim tempSyntaxPosition As Integer = globalNextSyntaxPosition_
            'Item 0
            tempMyCommandItem = InitializeMyCommandItem()
            tempIndex += 1
            tempSyntaxPosition += 1
            tempMyCommandItem.Index = tempIndex
            tempMyCommandItem.DisplayName = "Old DFS Path"
            tempMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
            tempMyCommandItem.IsRequired = True
            tempMyCommandItem.AutoQuote = True
            tempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tempMyCommandItem.SyntaxPosition = tempSyntaxPosition
            ReDim Preserve .Item(tempIndex)
            .Item(tempIndex) = tempMyCommandItem
            'Item 1
            tempMyCommandItem = InitializeMyCommandItem()
            tempIndex += 1
            tempSyntaxPosition += 1
            tempMyCommandItem.Index = tempIndex
            tempMyCommandItem.DisplayName = "New DFS Path"
            tempMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
            tempMyCommandItem.IsRequired = True
            tempMyCommandItem.AutoQuote = True
            tempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tempMyCommandItem.SyntaxPosition = tempSyntaxPosition
            ReDim Preserve .Item(tempIndex)
            .Item(tempIndex) = tempMyCommandItem
            'Item 2
            tempMyCommandItem = InitializeMyCommandItem()
            tempIndex += 1
            tempSyntaxPosition += 1
            tempMyCommandItem.Index = tempIndex
            tempMyCommandItem.DisplayName = "Replace an existing folder with the new folder"
            tempMyCommandItem.Switch = "replace"
            tempMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
            tempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tempMyCommandItem.SyntaxPosition = tempSyntaxPosition
            ReDim Preserve .Item(tempIndex)
            .Item(tempIndex) = tempMyCommandItem
            'Help item
            Dim tempHelpItem As New MyCommandItem
            tempIndex += 1
            tempSyntaxPosition += 1
            tempHelpItem.Index = tempIndex
            tempHelpItem.DisplayName = "Help"
            tempHelpItem.Switch = "/?"
            tempHelpItem.ExecuteOnDBLClick = True
            tempHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            tempHelpItem.IsHelpItem = True
            tempHelpItem.SyntaxPosition = tempSyntaxPosition
            ReDim Preserve .Item(tempIndex)
            .Item(tempIndex) = tempHelpItem
            ' Three fields plus Help give Count 4.
            .Count = tempIndex + 1
        End With
        Return tempMyCommandItemCollection
    End Function
End Module

Module Initialize_DFSUtil_Link_Remove_Data
    ''' <summary>
    ''' Two-entry leaf: the required UNC path of the link to remove, then Help.
    ''' </summary>
    Public Function InitializeDFSUtilLinkRemoveData() As MyCommandItemCollection
        Dim tempMyCommandItemCollection As New MyCommandItemCollection
        tempMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        tempMyCommandItemCollection.IsEndOfBranch = True
        tempMyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tempMyCommandItem As New MyCommandItem
        Dim tempIndex As Integer = -1
        With tempMyCommandItemCollection
            Dim tempSyntaxPosition As Integer = globalNextSyntaxPosition_
            'Item 0
            tempMyCommandItem = InitializeMyCommandItem()
            tempIndex += 1
            tempSyntaxPosition += 1
            tempMyCommandItem.Index = tempIndex
            tempMyCommandItem.DisplayName = "UNC path of the link to be Removed (DFS Path)"
            tempMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
            tempMyCommandItem.IsRequired = True
            tempMyCommandItem.AutoQuote = True
            tempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tempMyCommandItem.SyntaxPosition = tempSyntaxPosition
            ReDim Preserve .Item(tempIndex)
            .Item(tempIndex) = tempMyCommandItem
            'Help item
            Dim tempHelpItem As New MyCommandItem
            tempIndex += 1
            tempSyntaxPosition += 1
            tempHelpItem.Index = tempIndex
            tempHelpItem.DisplayName = "Help"
            tempHelpItem.Switch = "/?"
            tempHelpItem.ExecuteOnDBLClick = True
            tempHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            tempHelpItem.IsHelpItem = True
            tempHelpItem.SyntaxPosition = tempSyntaxPosition
            ReDim Preserve .Item(tempIndex)
            .Item(tempIndex) = tempHelpItem
            ' tempIndex ends at 1, so Count is 2.
            .Count = tempIndex + 1
        End With
        Return tempMyCommandItemCollection
    End Function
End Module

Module Initialize_DFSUtil_Property_ABE_Data
    ''' <summary>
    ''' Branch for Access Based Enumeration, with View State, Enable and Disable plus Help, all at
    ''' the raised counter position. The child collections come from the site-costing builders.
    ''' </summary>
    Public Function InitializeDFSUtilPropertyABEData() As MyCommandItemCollection
        Dim tempMyCommandItemCollection As New MyCommandItemCollection
        tempMyCommandItemCollection.ExtractDataOfSelectedItemOnly = True
        tempMyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tempIndex As Integer = -1
        ' Uses the same raise-then-restore bracket as the link branch. The decrement after Help
        ' returns the counter to its entry value.
        globalNextSyntaxPosition_ += 1
        tempIndex += 1
        ReDim Preserve tempMyCommandItemCollection.Item(tempIndex)
        tempMyCommandItemCollection.Item(tempIndex).DisplayName = "View State"
        tempMyCommandItemCollection.Item(tempIndex).Description = "Display whether Access Based Enumeration is enabled"
        tempMyCommandItemCollection.Item(tempIndex).SyntaxPosition = globalNextSyntaxPosition_
        tempMyCommandItemCollection.Item(tempIndex).Switch = ""
        tempMyCommandItemCollection.Item(tempIndex).Index = tempIndex
        ' View State's fields come from the site-costing view builder, called while the counter is
        ' raised.
        tempMyCommandItemCollection.Item(tempIndex).SubCommandsCollection = InitializeDFSUtilPropertySiteCostingViewData()
        tempIndex += 1
        ReDim Preserve tempMyCommandItemCollection.Item(tempIndex)
        tempMyCommandItemCollection.Item(tempIndex).DisplayName = "Enable"
        tempMyCommandItemCollection.Item(tempIndex).Description = "Enable Access Based Enumeration on a namespace"
        tempMyCommandItemCollection.Item(tempIndex).SyntaxPosition = globalNextSyntaxPosition_
        tempMyCommandItemCollection.Item(tempIndex).Switch = "enable"
        tempMyCommandItemCollection.Item(tempIndex).Index = tempIndex
        tempMyCommandItemCollection.Item(tempIndex).SubCommandsCollection = InitializeDFSUtilPropertySiteCostingEnableData()
        tempIndex += 1
        ReDim Preserve tempMyCommandItemCollection.Item(tempIndex)
        tempMyCommandItemCollection.Item(tempIndex).DisplayName = "Disable"
        tempMyCommandItemCollection.Item(tempIndex).Description = "Disable Access Based Enumeration on a namespace"
        tempMyCommandItemCollection.Item(tempIndex).SyntaxPosition = globalNextSyntaxPosition_
        tempMyCommandItemCollection.Item(tempIndex).Switch = "disable"
        tempMyCommandItemCollection.Item(tempIndex).Index = tempIndex
        ' Disable calls the same builder as Enable, so the two offer the same fields and differ
        ' only in their Switch text.
        tempMyCommandItemCollection.Item(tempIndex).SubCommandsCollection = InitializeDFSUtilPropertySiteCostingEnableData()
        'Help item
        tempIndex += 1
        ReDim Preserve tempMyCommandItemCollection.Item(tempIndex)
        tempMyCommandItemCollection.Item(tempIndex).DisplayName = "Help"
        tempMyCommandItemCollection.Item(tempIndex).SyntaxPosition = globalNextSyntaxPosition_
        tempMyCommandItemCollection.Item(tempIndex).Switch = "/?"
        tempMyCommandItemCollection.Item(tempIndex).ExecuteOnDBLClick = True
        tempMyCommandItemCollection.Item(tempIndex).Index = tempIndex
        ' Restores the counter. Count then becomes 4 for three choices plus Help.
        globalNextSyntaxPosition_ -= 1
        tempMyCommandItemCollection.Count = tempIndex + 1
        Return tempMyCommandItemCollection
    End Function
End Module

Module Initialize_DFSUtil_Property_Comment_Data
    ''' <summary>
    ''' Branch for namespace comments, with two choices, Display and Set, plus Help. Both choices
    ''' have empty descriptions, and Display reuses the TTL display builder for its fields.
    ''' </summary>
    Public Function InitializeDFSUtilPropertyCommentData() As MyCommandItemCollection
        Dim tempMyCommandItemCollection As New MyCommandItemCollection
        tempMyCommandItemCollection.ExtractDataOfSelectedItemOnly = True
        tempMyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tempIndex As Integer = -1
        ' With an entry counter of 5, this becomes 6. Display, Set and Help all take 6, and the
        ' Set leaf numbers Root UNC Path 7, Comment 8 and Help 9.
        globalNextSyntaxPosition_ += 1
        tempIndex += 1
        ReDim Preserve tempMyCommandItemCollection.Item(tempIndex)
        tempMyCommandItemCollection.Item(tempIndex).DisplayName = "Display"
        tempMyCommandItemCollection.Item(tempIndex).Description = ""
        tempMyCommandItemCollection.Item(tempIndex).SyntaxPosition = globalNextSyntaxPosition_
        tempMyCommandItemCollection.Item(tempIndex).Switch = ""
        tempMyCommandItemCollection.Item(tempIndex).Index = tempIndex
        tempMyCommandItemCollection.Item(tempIndex).SubCommandsCollection = InitializeDFSUtilPropertyTTLDisplayData()
        tempIndex += 1
        ReDim Preserve tempMyCommandItemCollection.Item(tempIndex)
        tempMyCommandItemCollection.Item(tempIndex).DisplayName = "Set"
        tempMyCommandItemCollection.Item(tempIndex).Description = ""
        tempMyCommandItemCollection.Item(tempIndex).SyntaxPosition = globalNextSyntaxPosition_
        tempMyCommandItemCollection.Item(tempIndex).Switch = "set"
        tempMyCommandItemCollection.Item(tempIndex).Index = tempIndex
        ' Built while the counter is raised, so the Set leaf's fields follow this level's
        ' position.
        tempMyCommandItemCollection.Item(tempIndex).SubCommandsCollection = InitializeDFSUtilPropertyCommentSetData()
        'Help item
        tempIndex += 1
        ReDim Preserve tempMyCommandItemCollection.Item(tempIndex)
        tempMyCommandItemCollection.Item(tempIndex).DisplayName = "Help"
        tempMyCommandItemCollection.Item(tempIndex).SyntaxPosition = globalNextSyntaxPosition_
        tempMyCommandItemCollection.Item(tempIndex).Switch = "/?"
        tempMyCommandItemCollection.Item(tempIndex).ExecuteOnDBLClick = True
        tempMyCommandItemCollection.Item(tempIndex).Index = tempIndex
        ' The restore happens before Count is set. Two choices plus Help give Count 3.
        globalNextSyntaxPosition_ -= 1
        tempMyCommandItemCollection.Count = tempIndex + 1
        Return tempMyCommandItemCollection
    End Function
End Module

Module Initialize_DFSUtil_Property_Comment_Set_Data
    ''' <summary>
    ''' Leaf for setting a comment: a required Root UNC Path and a required Comment, both
    ''' auto-quoted, then Help, making three entries.
    ''' </summary>
    Public Function InitializeDFSUtilPropertyCommentSetData() As MyCommandItemCollection
        Dim tempMyCommandItemCollection As New MyCommandItemCollection
        tempMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        tempMyCommandItemCollection.IsEndOfBranch = True
        tempMyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tempMyCommandItem As New MyCommandItem
        Dim tempIndex As Integer = -1
        With tempMyCommandItemCollection
            Dim tempSyntaxPosition As Integer = globalNextSyntaxPosition_
            'Item 0
            tempMyCommandItem = InitializeMyCommandItem()
            tempIndex += 1
            tempSyntaxPosition += 1
            tempMyCommandItem.Index = tempIndex
            tempMyCommandItem.DisplayName = "Root UNC Path"
            tempMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
            tempMyCommandItem.IsRequired = True
            tempMyCommandItem.AutoQuote = True
            tempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tempMyCommandItem.SyntaxPosition = tempSyntaxPosition
            ReDim Preserve .Item(tempIndex)
            .Item(tempIndex) = tempMyCommandItem
            'Item 1
            tempMyCommandItem = InitializeMyCommandItem()
            tempIndex += 1
            tempSyntaxPosition += 1
            tempMyCommandItem.Index = tempIndex
            tempMyCommandItem.DisplayName = "Comment"
            tempMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
            ' Unlike the Comment box in the link-add builder, this one is flagged required.
            tempMyCommandItem.IsRequired = True
            tempMyCommandItem.AutoQuote = True
            tempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tempMyCommandItem.SyntaxPosition = tempSyntaxPosition
            ReDim Preserve .Item(tempIndex)
            .Item(tempIndex) = tempMyCommandItem
            'Help item
            Dim tempHelpItem As New MyCommandItem
            tempIndex += 1
            tempSyntaxPosition += 1
            tempHelpItem.Index = tempIndex
            tempHelpItem.DisplayName = "Help"
            tempHelpItem.Switch = "/?"
            tempHelpItem.ExecuteOnDBLClick = True
            tempHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            tempHelpItem.IsHelpItem = True
            tempHelpItem.SyntaxPosition = tempSyntaxPosition
            ReDim Preserve .Item(tempIndex)
            .Item(tempIndex) = tempHelpItem
            ' tempIndex ends at 2, giving Count 3.
            .Count = tempIndex + 1
        End With
        Return tempMyCommandItemCollection
    End Function
End Module
