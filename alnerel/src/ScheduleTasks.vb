' ScheduleTasks_Create and ScheduleTasks_Change stand twice: ScheduleTasks_Create.vb and ScheduleTasks_Change.vb are built
#If False Then
''' <summary>
''' Builds the tree of schtasks options as MyCommandItemCollection lists.
''' InitializeScheduleTasksData makes one root entry per action switch, and each entry's
''' SubCommandsCollection holds that action's own list from a per-action builder. Each action list
''' holds its switch items followed by a Help item, grown one array slot at a time, with Count set
''' to the last index plus one. The module-level counter globalNextSyntaxPosition_ ties them
''' together: each action builder raises it by one and numbers its items from there, and the root
''' resets it before every builder call so all action lists share one starting position. The Create
''' and Change modules sit inside #If False, so only Delete, Query, Run and the root module in this
''' file are compiled.
''' </summary>
Module ScheduleTasks_Create

    ''' <summary>
    ''' Returns the Create list: remote system, user, password, task name, the /f checkbox and Help,
    ''' in that order. Each Index equals the item's array slot, and each SyntaxPosition is one above
    ''' the previous item's.
    ''' </summary>
    Public Function InitializeScheduleTasksCreateData() As MyCommandItemCollection
        Dim MyCommandItemCollection As New MyCommandItemCollection
        '''''''''''''''''''''''''''''''''''''''
        MyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        ' IsEndOfBranch is True on every action list in this file and left unset on the root list
        ' built by InitializeScheduleTasksData.
        MyCommandItemCollection.IsEndOfBranch = True
        MyCommandItemCollection.CurrentlySelectedItemIndex = -1
        '''''''' local variables to help in coding when creating rules and processing arguments
        Dim LocalMyCommandItem As New MyCommandItem
        Dim localItemCount As Integer = -1
        Dim tempGlobalNextSyntaxPosition As Integer


        'create []
        globalNextSyntaxPosition_ += 1
        ' The shared counter moves by one and is then copied, so the items below are numbered from
        ' the copy and this function leaves globalNextSyntaxPosition_ exactly one higher than it
        ' found it.
        tempGlobalNextSyntaxPosition = globalNextSyntaxPosition_
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        ' The copy is raised before each item is filled in, so the first item sits two above the
        ' counter's entry value: entering at 1 gives /s 3, /u 4, /p 5, /tn 6, /f 7 and Help 8.
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "remote system"
        LocalMyCommandItem.Switch = "/s"
        LocalMyCommandItem.SharedValuesGroupIndex = SharedGroups.Systems
        LocalMyCommandItem.InputControlType = InputControlTypeStruct.Text
        LocalMyCommandItem.AutoQuote = True
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ' ReDim Preserve grows the array to localItemCount + 1 slots and keeps the earlier
        ' entries, so slot N is written right after it exists; the same grow-then-store pair
        ' closes every item below.
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "user name to run command with"
        LocalMyCommandItem.Switch = "/u"
        LocalMyCommandItem.SharedValuesGroupIndex = SharedGroups.Users
        LocalMyCommandItem.InputControlType = InputControlTypeStruct.Text
        ' Only the user item sets a BrowseDialogType; the system and password items keep whatever
        ' InitializeMyCommandItem gave them for that field.
        LocalMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        LocalMyCommandItem.AutoQuote = True
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "password"
        LocalMyCommandItem.Switch = "/p"
        LocalMyCommandItem.DependencyPolicies = "/U^0~24"
        LocalMyCommandItem.SharedValuesGroupIndex = SharedGroups.Passwords
        LocalMyCommandItem.InputControlType = InputControlTypeStruct.Text
        ' IsPassword is set only on this item, which is also the only item in this list carrying a
        ' DependencyPolicies string.
        LocalMyCommandItem.IsPassword = True
        LocalMyCommandItem.AutoQuote = True
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "task name"
        LocalMyCommandItem.Switch = "/tn"
        LocalMyCommandItem.InputControlType = InputControlTypeStruct.Text
        ' Task name is the only IsRequired item in this list.
        LocalMyCommandItem.IsRequired = True
        LocalMyCommandItem.AutoQuote = True
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "Forcefully delete task (Suppress warnings)"
        LocalMyCommandItem.Switch = "/f"
        ' The checkbox item sets no AutoQuote, unlike every text item above it.
        LocalMyCommandItem.InputControlType = InputControlTypeStruct.CheckBox
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''''''''''''''''''''''''''''''''''''''''''

        ' make an entry for the help item as the very last one
        Dim LocalHelpCommandItem As New MyCommandItem
        ' The Help item is a plain New MyCommandItem that skips InitializeMyCommandItem, so it
        ' carries only the fields set here on top of what New gives; it takes the next index and
        ' position after /f.
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalHelpCommandItem.Index = localItemCount
        LocalHelpCommandItem.DisplayName = "Help"
        LocalHelpCommandItem.Switch = "/?"
        LocalHelpCommandItem.ExecuteOnDBLClick = True
        LocalHelpCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        LocalHelpCommandItem.IsHelpItem = True
        LocalHelpCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalHelpCommandItem
        '''''''''''''''''''''''''''''''''''''''''''
        ' final assignment before returning value back to call
        MyCommandItemCollection.Count = localItemCount + 1
        ' Count, set just above, is the last index plus one because localItemCount started at -1;
        ' six items end at index 5, so Count is 6.
        Return MyCommandItemCollection

    End Function

End Module

''' <summary>
''' Change builds the same first four entries as Create, with identical switches, groups and flags,
''' but has no /f checkbox, so Help follows /tn directly.
''' </summary>
Module ScheduleTasks_Change

    ''' <summary>
    ''' Entering with the counter at 1, the items land at /s 3, /u 4, /p 5, /tn 6 and Help 7, and
    ''' the counter is left at 2.
    ''' </summary>
    Public Function InitializeScheduleTasksChangeData() As MyCommandItemCollection
        Dim MyCommandItemCollection As New MyCommandItemCollection
        '''''''''''''''''''''''''''''''''''''''
        MyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollection.IsEndOfBranch = True
        MyCommandItemCollection.CurrentlySelectedItemIndex = -1
        '''''''' local variables to help in coding when creating rules and processing arguments
        Dim LocalMyCommandItem As New MyCommandItem
        Dim localItemCount As Integer = -1
        Dim tempGlobalNextSyntaxPosition As Integer


        'create []
        globalNextSyntaxPosition_ += 1
        ' Reading the counter into the local copy right after raising it is what ties this list's
        ' numbering to the position the caller set.
        tempGlobalNextSyntaxPosition = globalNextSyntaxPosition_
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "remote system"
        LocalMyCommandItem.Switch = "/s"
        LocalMyCommandItem.SharedValuesGroupIndex = SharedGroups.Systems
        LocalMyCommandItem.InputControlType = InputControlTypeStruct.Text
        LocalMyCommandItem.AutoQuote = True
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "user name to run command with"
        LocalMyCommandItem.Switch = "/u"
        LocalMyCommandItem.SharedValuesGroupIndex = SharedGroups.Users
        LocalMyCommandItem.InputControlType = InputControlTypeStruct.Text
        LocalMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        LocalMyCommandItem.AutoQuote = True
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "password"
        LocalMyCommandItem.Switch = "/p"
        LocalMyCommandItem.DependencyPolicies = "/U^0~24"
        LocalMyCommandItem.SharedValuesGroupIndex = SharedGroups.Passwords
        LocalMyCommandItem.InputControlType = InputControlTypeStruct.Text
        LocalMyCommandItem.IsPassword = True
        LocalMyCommandItem.AutoQuote = True
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "task name"
        LocalMyCommandItem.Switch = "/tn"
        LocalMyCommandItem.InputControlType = InputControlTypeStruct.Text
        LocalMyCommandItem.IsRequired = True
        LocalMyCommandItem.AutoQuote = True
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''''''''''''''''''''''''''''''''''''''''''

        ' make an entry for the help item as the very last one
        Dim LocalHelpCommandItem As New MyCommandItem
        ' Help takes index 4 and the position after /tn, giving five slots and a Count of 5.
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalHelpCommandItem.Index = localItemCount
        LocalHelpCommandItem.DisplayName = "Help"
        LocalHelpCommandItem.Switch = "/?"
        LocalHelpCommandItem.ExecuteOnDBLClick = True
        LocalHelpCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        LocalHelpCommandItem.IsHelpItem = True
        LocalHelpCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalHelpCommandItem
        '''''''''''''''''''''''''''''''''''''''''''
        ' final assignment before returning value back to call
        MyCommandItemCollection.Count = localItemCount + 1

        Return MyCommandItemCollection

    End Function

End Module
#End If
''' <summary>
''' This is the first compiled list in this file; its switches match Create's in order, groups,
''' colours and flags, but the input type comes from InputControlTypeEnum rather than
''' InputControlTypeStruct.
''' </summary>
Module ScheduleTasks_Delete

    ''' <summary>
    ''' Returns five option items plus Help for the delete action. The root stores the result as the
    ''' SubCommandsCollection of its /delete entry, after resetting the shared counter so numbering
    ''' starts from the same base as the other actions.
    ''' </summary>
    Public Function InitializeScheduleTasksDeleteData() As MyCommandItemCollection
        Dim MyCommandItemCollection As New MyCommandItemCollection
        '''''''''''''''''''''''''''''''''''''''
        MyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollection.IsEndOfBranch = True
        ' No item starts selected; -1 is below every slot index, which starts at 0.
        MyCommandItemCollection.CurrentlySelectedItemIndex = -1
        '''''''' local variables to help in coding when creating rules and processing arguments
        Dim LocalMyCommandItem As New MyCommandItem
        ' localItemCount starts at -1 so the first += 1 yields slot 0; from then on it holds the
        ' index of the last stored item.
        Dim localItemCount As Integer = -1
        Dim tempGlobalNextSyntaxPosition As Integer


        'delete []
        globalNextSyntaxPosition_ += 1
        ' With the root's counter at 1 on entry, this raises it to 2, and the items take positions
        ' 3 through 8, /s first and Help last.
        tempGlobalNextSyntaxPosition = globalNextSyntaxPosition_
        ' Each option item starts from InitializeMyCommandItem, so fields not set below keep the
        ' values it returns.
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "remote system"
        LocalMyCommandItem.Switch = "/s"
        LocalMyCommandItem.SharedValuesGroupIndex = SharedGroups.Systems
        ' /s, /u and /p share globalItemGroup_3_BackgroundColoR_, while /tn and /f use
        ' globalItemGroup_1_BackgroundColoR_, so the colour splits the list into two bands.
        LocalMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        LocalMyCommandItem.AutoQuote = True
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ' Index is set to localItemCount before this grow, so each item's Index equals the slot it
        ' is stored in.
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "user name to run command with"
        LocalMyCommandItem.Switch = "/u"
        ' Shared group ids come from the SharedGroups enum in the ScheduleTasks module, so /s, /u
        ' and /p here use the same ids as in the Query and Run lists.
        LocalMyCommandItem.SharedValuesGroupIndex = SharedGroups.Users
        LocalMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        LocalMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        LocalMyCommandItem.AutoQuote = True
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "password"
        LocalMyCommandItem.Switch = "/p"
        ' The same DependencyPolicies text sits on every password item in this file, so the lists
        ' stay consistent only if each copy is changed together.
        LocalMyCommandItem.DependencyPolicies = "/U^0~24"
        LocalMyCommandItem.SharedValuesGroupIndex = SharedGroups.Passwords
        LocalMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        LocalMyCommandItem.IsPassword = True
        LocalMyCommandItem.AutoQuote = True
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "task name"
        LocalMyCommandItem.Switch = "/tn"
        LocalMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' Task name is required in this list; Query's task name sets no IsRequired.
        LocalMyCommandItem.IsRequired = True
        LocalMyCommandItem.AutoQuote = True
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "Forcefully delete task (Suppress warnings)"
        LocalMyCommandItem.Switch = "/f"
        ' A checkbox takes no typed value, and this item sets no AutoQuote, unlike the four text
        ' items before it.
        LocalMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''''''''''''''''''''''''''''''''''''''''''

        ' make an entry for the help item as the very last one
        Dim LocalHelpCommandItem As New MyCommandItem
        ' Help goes last, so its index, 5, is also localItemCount when Count is worked out below.
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalHelpCommandItem.Index = localItemCount
        LocalHelpCommandItem.DisplayName = "Help"
        LocalHelpCommandItem.Switch = "/?"
        LocalHelpCommandItem.ExecuteOnDBLClick = True
        LocalHelpCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        LocalHelpCommandItem.IsHelpItem = True
        LocalHelpCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalHelpCommandItem
        '''''''''''''''''''''''''''''''''''''''''''
        ' final assignment before returning value back to call
        MyCommandItemCollection.Count = localItemCount + 1

        ' Six entries end at index 5, so Count comes out as 6 and matches the array length made by
        ' the last ReDim Preserve.
        Return MyCommandItemCollection

    End Function

End Module
''' <summary>
''' Query has the widest list in the file: the same /s, /u, /p start, then output options, an
''' optional task name and an XML flag, with Help last.
''' </summary>
Module ScheduleTasks_Query

    ''' <summary>
    ''' Entering with the counter at 1, positions run /s 3, /u 4, /p 5, /fo 6, /nh 7, /v 8, /tn 9,
    ''' /xml 10 and Help 11, and Count is 9.
    ''' </summary>
    Public Function InitializeScheduleTasksQueryData() As MyCommandItemCollection
        Dim MyCommandItemCollection As New MyCommandItemCollection
        '''''''''''''''''''''''''''''''''''''''
        MyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollection.IsEndOfBranch = True
        MyCommandItemCollection.CurrentlySelectedItemIndex = -1
        '''''''' local variables to help in coding when creating rules and processing arguments
        Dim LocalMyCommandItem As New MyCommandItem
        Dim localItemCount As Integer = -1
        Dim tempGlobalNextSyntaxPosition As Integer


        'query []
        globalNextSyntaxPosition_ += 1
        tempGlobalNextSyntaxPosition = globalNextSyntaxPosition_
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "remote system"
        LocalMyCommandItem.Switch = "/s"
        LocalMyCommandItem.SharedValuesGroupIndex = SharedGroups.Systems
        LocalMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        LocalMyCommandItem.AutoQuote = True
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''''''''''''
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "user name to run command with"
        LocalMyCommandItem.Switch = "/u"
        LocalMyCommandItem.SharedValuesGroupIndex = SharedGroups.Users
        LocalMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        LocalMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        LocalMyCommandItem.AutoQuote = True
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''''
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "password"
        LocalMyCommandItem.Switch = "/p"
        LocalMyCommandItem.DependencyPolicies = "/U^0~24"
        LocalMyCommandItem.SharedValuesGroupIndex = SharedGroups.Passwords
        LocalMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        LocalMyCommandItem.IsPassword = True
        LocalMyCommandItem.AutoQuote = True
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''''''
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "output format"
        LocalMyCommandItem.Switch = "/fo"
        ' ExclusiveList strings name other switches of this list: /fo and /v each name /xml, and
        ' /xml names both /v and /fo. The pairing is declared from both sides, so both sides need
        ' editing together.
        LocalMyCommandItem.ExclusiveList = "/xml-"
        ' A ComboBox item fills ComboBoxItems through SetComboBoxData instead of taking free text.
        LocalMyCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        ' IncrementComboIndex(True, True) runs once before any entry, and each SetComboBoxData
        ' below takes a fresh IncrementComboIndex(False, False) result as its last argument, so
        ' the order of these lines is the order those calls run.
        IncrementComboIndex(True, True)
        SetComboBoxData(LocalMyCommandItem.ComboBoxItems, "table", "table", IncrementComboIndex(False, False))
        SetComboBoxData(LocalMyCommandItem.ComboBoxItems, "list", "list", IncrementComboIndex(False, False))
        ' Each entry has a display text and a separate value; only this one differs, showing
        ' "comma separated values" while storing csv.
        SetComboBoxData(LocalMyCommandItem.ComboBoxItems, "comma separated values", "csv", IncrementComboIndex(False, False))
        ' /fo is the only combo box in this list and still sets AutoQuote, like the text items.
        LocalMyCommandItem.AutoQuote = True
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''''
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "no Column Header"
        LocalMyCommandItem.Switch = "/nh"
        ' The texts "/fo table" and "/fo csv" reuse values offered by the /fo combo box above, so
        ' renaming a combo value means editing this string too; "list" is not named here.
        LocalMyCommandItem.DependencyPolicies = "/fo table^14~24,/fo csv^14~24"
        LocalMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''''
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "verbose display"
        LocalMyCommandItem.Switch = "/v"
        LocalMyCommandItem.ExclusiveList = "/xml-"
        LocalMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''''
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "task name"
        LocalMyCommandItem.Switch = "/tn"
        ' Unlike the Delete and Run lists, this task name sets no IsRequired.
        LocalMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        LocalMyCommandItem.AutoQuote = True
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''''
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = " Display task definitions in XML format"
        LocalMyCommandItem.Switch = "/xml"
        ' Here the list is "/v-/fo-": two switch names, each followed by a dash, back to back.
        LocalMyCommandItem.ExclusiveList = "/v-/fo-"
        LocalMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''''''''''''''''''''''''''''''''''''''''''

        ' make an entry for the help item as the very last one
        Dim LocalHelpCommandItem As New MyCommandItem
        ' Help follows eight option items, so it gets index 8 and Count ends at 9.
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalHelpCommandItem.Index = localItemCount
        LocalHelpCommandItem.DisplayName = "Help"
        LocalHelpCommandItem.Switch = "/?"
        LocalHelpCommandItem.ExecuteOnDBLClick = True
        LocalHelpCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        LocalHelpCommandItem.IsHelpItem = True
        LocalHelpCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalHelpCommandItem
        '''''''''''''''''''''''''''''''''''''''''''
        ' final assignment before returning value back to call
        MyCommandItemCollection.Count = localItemCount + 1

        Return MyCommandItemCollection

    End Function

End Module
''' <summary>
''' Run repeats the first four items of Delete, with /tn required, and has no /f checkbox; the root
''' also uses this function for its /end entry.
''' </summary>
Module ScheduleTasks_Run

    ''' <summary>
    ''' Each call builds a new collection and new items, so the /run and /end entries of the root
    ''' each hold their own list. Because the root resets the counter before each call, both lists
    ''' get the same positions, 3 to 7 when the counter enters at 1.
    ''' </summary>
    Public Function InitializeScheduleTasksRunData() As MyCommandItemCollection
        Dim MyCommandItemCollection As New MyCommandItemCollection
        '''''''''''''''''''''''''''''''''''''''
        MyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollection.IsEndOfBranch = True
        MyCommandItemCollection.CurrentlySelectedItemIndex = -1
        '''''''' local variables to help in coding when creating rules and processing arguments
        Dim LocalMyCommandItem As New MyCommandItem
        Dim localItemCount As Integer = -1
        Dim tempGlobalNextSyntaxPosition As Integer


        'Run []
        globalNextSyntaxPosition_ += 1
        tempGlobalNextSyntaxPosition = globalNextSyntaxPosition_
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "remote system"
        LocalMyCommandItem.Switch = "/s"
        LocalMyCommandItem.SharedValuesGroupIndex = SharedGroups.Systems
        LocalMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        LocalMyCommandItem.AutoQuote = True
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''''''''''''
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "user name to run command with"
        LocalMyCommandItem.Switch = "/u"
        LocalMyCommandItem.SharedValuesGroupIndex = SharedGroups.Users
        LocalMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        LocalMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        LocalMyCommandItem.AutoQuote = True
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''''
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "password"
        LocalMyCommandItem.Switch = "/p"
        LocalMyCommandItem.DependencyPolicies = "/U^0~24"
        LocalMyCommandItem.SharedValuesGroupIndex = SharedGroups.Passwords
        LocalMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        LocalMyCommandItem.IsPassword = True
        LocalMyCommandItem.AutoQuote = True
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''''
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "task name"
        LocalMyCommandItem.Switch = "/tn"
        LocalMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' IsRequired on /tn is the only required flag in this list.
        LocalMyCommandItem.IsRequired = True
        LocalMyCommandItem.AutoQuote = True
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem
        '''''''''''''''''''''''''''''''''''''''''''

        ' make an entry for the help item as the very last one
        Dim LocalHelpCommandItem As New MyCommandItem
        ' Help takes index 4 and position 7 when the counter entered at 1.
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalHelpCommandItem.Index = localItemCount
        LocalHelpCommandItem.DisplayName = "Help"
        LocalHelpCommandItem.Switch = "/?"
        LocalHelpCommandItem.ExecuteOnDBLClick = True
        LocalHelpCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        LocalHelpCommandItem.IsHelpItem = True
        LocalHelpCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalHelpCommandItem
        '''''''''''''''''''''''''''''''''''''''''''
        ' final assignment before returning value back to call
        MyCommandItemCollection.Count = localItemCount + 1

        ' Count is 5: four option items and Help.
        Return MyCommandItemCollection

    End Function

End Module
''' <summary>
''' Holds the shared-group ids used by the action lists above and the root builder that links every
''' action list into one collection.
''' </summary>
Module ScheduleTasks
    ''' <summary>
    ''' Shared-values group ids of /s, /u and /p for the schtasks lists, the ids that
    ''' ScheduleTasks_Create and ScheduleTasks_Change set for the same switches.
    ''' </summary>
    Public Enum SharedGroups
        ''' <summary>
        ''' The members are read by name in the Delete, Query and Run lists, so changing a number
        ''' changes the group id of /s, /u or /p in all three at once.
        ''' </summary>
        Systems = 59
        Users = 60
        Passwords = 61
    End Enum

    ''' <summary>
    ''' Returns the root list: Create, delete, Query, Change, Run, End and Help. Each entry except
    ''' Help points to its action list through SubCommandsCollection.
    ''' </summary>
    Public Function InitializeScheduleTasksData() As MyCommandItemCollection
        Dim MyCommandItemCollection As New MyCommandItemCollection
        '''''''''''''''''''''''''''''''''''''''
        MyCommandItemCollection.ExtractDataOfSelectedItemOnly = True '''''' When using command/"subcommand" similar to netsh
        MyCommandItemCollection.CurrentlySelectedItemIndex = -1
        '''''''' local variables to help in coding when creating rules and processing arguments
        Dim localItemCount As Integer = -1
        Dim tempGlobalNextSyntaxPosition As Integer


        ' The counter is raised once for the whole root, and every root entry takes that single
        ' value as its SyntaxPosition: entering at 0 gives 1 for all seven.
        globalNextSyntaxPosition_ += 1
        tempGlobalNextSyntaxPosition = globalNextSyntaxPosition_
        'Create
        localItemCount += 1
        ' Resetting the shared counter before each child builder gives every action list the same
        ' starting point. Without it, the Delete list would start where Create left off, with /s
        ' at 4 instead of 3 when the root entered at 0.
        globalNextSyntaxPosition_ = tempGlobalNextSyntaxPosition
        ' Fields are written straight into the new array slot rather than built in a local and
        ' copied in, as the action lists do.
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount).DisplayName = "Create"
        MyCommandItemCollection.Item(localItemCount).FullName = ""
        MyCommandItemCollection.Item(localItemCount).Description = "Create a new scheduled task"
        MyCommandItemCollection.Item(localItemCount).SyntaxPosition = tempGlobalNextSyntaxPosition
        MyCommandItemCollection.Item(localItemCount).Switch = "/create"
        MyCommandItemCollection.Item(localItemCount).Index = localItemCount
        ' The child builder runs after the root fields are set and after the counter reset, and
        ' its return fills this slot's SubCommandsCollection.
        MyCommandItemCollection.Item(localItemCount).SubCommandsCollection = InitializeScheduleTasksCreateData() ' all sub commands of parent command go in here
        '
        localItemCount += 1
        globalNextSyntaxPosition_ = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount).DisplayName = "delete"
        MyCommandItemCollection.Item(localItemCount).FullName = ""
        MyCommandItemCollection.Item(localItemCount).Description = "Delete the scheduled task(s)"
        MyCommandItemCollection.Item(localItemCount).SyntaxPosition = tempGlobalNextSyntaxPosition
        MyCommandItemCollection.Item(localItemCount).Switch = "/delete"
        MyCommandItemCollection.Item(localItemCount).Index = localItemCount
        MyCommandItemCollection.Item(localItemCount).SubCommandsCollection = InitializeScheduleTasksDeleteData() ' all sub commands of parent command go in here
        '
        localItemCount += 1
        globalNextSyntaxPosition_ = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount).DisplayName = "Query"
        MyCommandItemCollection.Item(localItemCount).FullName = ""
        MyCommandItemCollection.Item(localItemCount).Description = "Display all scheduled tasks"
        MyCommandItemCollection.Item(localItemCount).SyntaxPosition = tempGlobalNextSyntaxPosition
        MyCommandItemCollection.Item(localItemCount).Switch = "/query"
        MyCommandItemCollection.Item(localItemCount).Index = localItemCount
        MyCommandItemCollection.Item(localItemCount).ExecuteOnDBLClick = True ' place DBL_ here to avoid some DBL click race conditions
        MyCommandItemCollection.Item(localItemCount).SubCommandsCollection = InitializeScheduleTasksQueryData() ' all sub commands of parent command go in here
        '
        localItemCount += 1
        globalNextSyntaxPosition_ = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount).DisplayName = "Change"
        MyCommandItemCollection.Item(localItemCount).FullName = ""
        MyCommandItemCollection.Item(localItemCount).Description = "Change the properties of scheduled task"
        MyCommandItemCollection.Item(localItemCount).SyntaxPosition = tempGlobalNextSyntaxPosition
        MyCommandItemCollection.Item(localItemCount).Switch = "/change"
        MyCommandItemCollection.Item(localItemCount).Index = localItemCount
        MyCommandItemCollection.Item(localItemCount).SubCommandsCollection = InitializeScheduleTasksChangeData() ' all sub commands of parent command go in here
        '
        localItemCount += 1
        globalNextSyntaxPosition_ = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount).DisplayName = "Run"
        MyCommandItemCollection.Item(localItemCount).FullName = ""
        MyCommandItemCollection.Item(localItemCount).Description = "Run a scheduled task immediately"
        MyCommandItemCollection.Item(localItemCount).SyntaxPosition = tempGlobalNextSyntaxPosition
        MyCommandItemCollection.Item(localItemCount).Switch = "/run"
        MyCommandItemCollection.Item(localItemCount).Index = localItemCount
        MyCommandItemCollection.Item(localItemCount).SubCommandsCollection = InitializeScheduleTasksRunData() ' all sub commands of parent command go in here
        '
        localItemCount += 1
        globalNextSyntaxPosition_ = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount).DisplayName = "End"
        MyCommandItemCollection.Item(localItemCount).FullName = ""
        MyCommandItemCollection.Item(localItemCount).Description = "Stop a currently running scheduled task"
        MyCommandItemCollection.Item(localItemCount).SyntaxPosition = tempGlobalNextSyntaxPosition
        MyCommandItemCollection.Item(localItemCount).Switch = "/end"
        MyCommandItemCollection.Item(localItemCount).Index = localItemCount
        ' End takes the Run builder's list, so its options are exactly Run's: /s, /u, /p, a
        ' required /tn and Help.
        MyCommandItemCollection.Item(localItemCount).SubCommandsCollection = InitializeScheduleTasksRunData() ' all sub commands of parent command go in here
        '
        ' make an entry for the help item as the very last one
        localItemCount += 1
        ' The final reset also leaves the shared counter at the root's own position when this
        ' function returns, one above its entry value.
        globalNextSyntaxPosition_ = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        ' The root Help entry sets only name, position, switch, index and ExecuteOnDBLClick. It
        ' gets no SubCommandsCollection, FullName, Description, IsHelpItem or colour, unlike the
        ' Help items of the action lists.
        MyCommandItemCollection.Item(localItemCount).DisplayName = "Help"
        MyCommandItemCollection.Item(localItemCount).SyntaxPosition = tempGlobalNextSyntaxPosition
        MyCommandItemCollection.Item(localItemCount).Switch = "/?"
        MyCommandItemCollection.Item(localItemCount).Index = localItemCount
        MyCommandItemCollection.Item(localItemCount).ExecuteOnDBLClick = True

        '''''''''''''''''''''''''''''''''''''''''''
        ' final assignment before returning value back to call
        MyCommandItemCollection.Count = localItemCount + 1
        ' Count is 7: six actions and Help at index 6.
        Return MyCommandItemCollection
    End Function

End Module
