''' <summary>
''' Builds the parameter lists for a user-name-mapping admin command: two leaf lists (set primary,
''' start/stop) and a parent list whose items each pair a sub-command with the list returned by that
''' sub-command's initializer. Each leaf builder raises the shared globalNextSyntaxPosition_ by one
''' and numbers its own items onward from it. The parent saves that global on entry and writes it
''' back before every sub-command item, so each child initializer starts from the same base instead
''' of where the previous one stopped. SharedValuesGroupIndex, ExclusiveList and DependencyPolicies
''' values tie items to one another and across lists.
''' </summary>
Module MapAdmin_SetPrimary
    ''' <summary>
    ''' Returns a leaf list of seven items: three connection fields (computer, user, password), then
    ''' two Windows-side choices that rule each other out, each followed by an optional UNIX
    ''' counterpart.
    ''' </summary>
    Public Function InitializeMapAdminSetPrimaryData() As MyCommandItemCollection
        Dim ob_CurrentCommandItemCollection As MyCommandItemCollection
        ' The start/stop list uses the same flags. The MapAdmin parent instead sets
        ' ExtractDataOfSelectedItemOnly to True and leaves IsEndOfBranch unset.
        ob_CurrentCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        ob_CurrentCommandItemCollection.IsEndOfBranch = True
        ob_CurrentCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim oChildParam As New MyCommandItem
        Dim firstNewItem As Integer = -1

        ' The global is raised once per call, not once per item, and the local counter then runs
        ' ahead of it. For example, if the parent has reset the global to 5, it becomes 6 here and
        ' the items get positions 7, 8 and 9, then 11 to 14 after the gap below.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim itemSyntaxPosition As Integer = globalNextSyntaxPosition_

        'computer
        oChildParam = Functions.InitializeMyCommandItem()
        ' Same pattern as the other builders: bump the slot and position counters, then fill the
        ' item, then grow Item by one with ReDim Preserve and store it.
        firstNewItem = firstNewItem + 1
        itemSyntaxPosition = itemSyntaxPosition + 1
        oChildParam.Index = firstNewItem
        oChildParam.DisplayName = "computer"
        ' Uses the same SharedValuesGroupIndex, 54, as the computer item of MapAdmin_StartStop.
        ' The user and password items likewise share 52 and 53 with that list.
        oChildParam.SharedValuesGroupIndex = 54
        oChildParam.InputControlType = InputControlTypeEnum.TextBox
        ' AutoQuote is set on every text field of this list, including the password and all four
        ' mapping fields.
        oChildParam.AutoQuote = True
        oChildParam.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        oChildParam.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem) = oChildParam

        'user
        oChildParam = Functions.InitializeMyCommandItem()
        firstNewItem = firstNewItem + 1
        itemSyntaxPosition = itemSyntaxPosition + 1
        oChildParam.Index = firstNewItem
        oChildParam.DisplayName = "user"
        oChildParam.Switch = "-u"
        oChildParam.SharedValuesGroupIndex = 52
        ' The only item in this list with a browse dialog, of the Users kind; its value follows
        ' the -u switch.
        oChildParam.BrowseDialogType = BrowseDialogTypeStruct.Users
        oChildParam.InputControlType = InputControlTypeEnum.TextBox
        oChildParam.AutoQuote = True
        oChildParam.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        oChildParam.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem) = oChildParam

        'password
        oChildParam = Functions.InitializeMyCommandItem()
        firstNewItem = firstNewItem + 1
        itemSyntaxPosition = itemSyntaxPosition + 1
        oChildParam.Index = firstNewItem
        oChildParam.DisplayName = "password"
        oChildParam.Switch = "-p"
        oChildParam.SharedValuesGroupIndex = 53
        oChildParam.InputControlType = InputControlTypeEnum.TextBox
        ' IsPassword is set on this field alone in the list; it still shares group 53 with the
        ' start/stop password field.
        oChildParam.IsPassword = True
        oChildParam.AutoQuote = True
        oChildParam.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        oChildParam.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem) = oChildParam

        ' A step with no item behind it. It leaves one syntax position unused between the
        ' connection fields and the mapping choices, such as 10 in the trace above.
        itemSyntaxPosition = itemSyntaxPosition + 1

        'Windows User
        oChildParam = Functions.InitializeMyCommandItem()
        firstNewItem = firstNewItem + 1
        itemSyntaxPosition = itemSyntaxPosition + 1
        oChildParam.Index = firstNewItem
        oChildParam.DisplayName = "Windows User"
        oChildParam.Switch = "-wu"
        ' Windows User and Windows group exclude each other through their ExclusiveList strings,
        ' each names the other's switch in its DependencyPolicies, and both are IsRequired.
        oChildParam.DependencyPolicies = "-wg^14~0"
        oChildParam.ExclusiveList = "-wg-"
        oChildParam.InputControlType = InputControlTypeEnum.TextBox
        oChildParam.IsRequired = True
        oChildParam.AutoQuote = True
        ' Each Windows choice shares a background colour with its UNIX partner: group 4 for the
        ' user pair and group 5 for the group pair. The connection fields use group 2.
        oChildParam.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        oChildParam.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem) = oChildParam

        'unix User
        oChildParam = Functions.InitializeMyCommandItem()
        firstNewItem = firstNewItem + 1
        itemSyntaxPosition = itemSyntaxPosition + 1
        oChildParam.Index = firstNewItem
        oChildParam.DisplayName = "unix User"
        oChildParam.Switch = "-uu"
        ' This DependencyPolicies string names -wu, the switch of the Windows User item above, and
        ' the unix group item does the same with -wg. Neither UNIX item is required or has an
        ' ExclusiveList.
        oChildParam.DependencyPolicies = "-wu^14~24"
        oChildParam.InputControlType = InputControlTypeEnum.TextBox
        oChildParam.AutoQuote = True
        oChildParam.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        oChildParam.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem) = oChildParam

        'Windows group
        oChildParam = Functions.InitializeMyCommandItem()
        firstNewItem = firstNewItem + 1
        itemSyntaxPosition = itemSyntaxPosition + 1
        oChildParam.Index = firstNewItem
        oChildParam.DisplayName = "Windows group"
        oChildParam.Switch = "-wg"
        oChildParam.DependencyPolicies = "-wu^14~0"
        oChildParam.ExclusiveList = "-wu-"
        oChildParam.InputControlType = InputControlTypeEnum.TextBox
        oChildParam.IsRequired = True
        oChildParam.AutoQuote = True
        oChildParam.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        oChildParam.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem) = oChildParam

        'unix group
        oChildParam = Functions.InitializeMyCommandItem()
        firstNewItem = firstNewItem + 1
        itemSyntaxPosition = itemSyntaxPosition + 1
        oChildParam.Index = firstNewItem
        oChildParam.DisplayName = "unix group"
        oChildParam.Switch = "-ug"
        oChildParam.DependencyPolicies = "-wg^14~24"
        oChildParam.InputControlType = InputControlTypeEnum.TextBox
        oChildParam.AutoQuote = True
        oChildParam.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        oChildParam.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem) = oChildParam

        ' Seven items sit at indexes 0 to 6, so Count is 7.
        ob_CurrentCommandItemCollection.Count = firstNewItem + 1

        Return ob_CurrentCommandItemCollection
    End Function
End Module

Module MapAdmin_StartStop
    ''' <summary>
    ''' Builds the start/stop leaf list: the same three connection fields as the set-primary list, a
    ''' one-position gap, then a required combo box with start and stop entries.
    ''' </summary>
    Public Function InitializeMapAdminStartStopData() As MyCommandItemCollection
        Dim ob_CurrentCommandItemCollection As MyCommandItemCollection
        ob_CurrentCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        ob_CurrentCommandItemCollection.IsEndOfBranch = True
        ob_CurrentCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim oChildParam As New MyCommandItem
        Dim firstNewItem As Integer = -1

        ' Numbering matches the set-primary list. With a base of 5 the global becomes 6, the
        ' connection fields get 7 to 9, 10 is skipped and the combo gets 11.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim itemSyntaxPosition As Integer = globalNextSyntaxPosition_

        'computer
        oChildParam = Functions.InitializeMyCommandItem()
        firstNewItem = firstNewItem + 1
        itemSyntaxPosition = itemSyntaxPosition + 1
        oChildParam.Index = firstNewItem
        oChildParam.DisplayName = "computer"
        ' Shares group 54 with the set-primary computer item, and the next two fields share 52 and
        ' 53 the same way.
        oChildParam.SharedValuesGroupIndex = 54
        oChildParam.InputControlType = InputControlTypeEnum.TextBox
        oChildParam.AutoQuote = True
        oChildParam.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        oChildParam.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem) = oChildParam

        'user
        oChildParam = Functions.InitializeMyCommandItem()
        firstNewItem = firstNewItem + 1
        itemSyntaxPosition = itemSyntaxPosition + 1
        oChildParam.Index = firstNewItem
        oChildParam.DisplayName = "user"
        oChildParam.Switch = "-u"
        oChildParam.SharedValuesGroupIndex = 52
        oChildParam.BrowseDialogType = BrowseDialogTypeStruct.Users
        oChildParam.InputControlType = InputControlTypeEnum.TextBox
        oChildParam.AutoQuote = True
        oChildParam.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        oChildParam.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem) = oChildParam

        'password
        oChildParam = Functions.InitializeMyCommandItem()
        firstNewItem = firstNewItem + 1
        itemSyntaxPosition = itemSyntaxPosition + 1
        oChildParam.Index = firstNewItem
        oChildParam.DisplayName = "password"
        oChildParam.Switch = "-p"
        oChildParam.SharedValuesGroupIndex = 53
        oChildParam.InputControlType = InputControlTypeEnum.TextBox
        oChildParam.IsPassword = True
        oChildParam.AutoQuote = True
        oChildParam.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        oChildParam.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem) = oChildParam

        ' Leaves the same one-position gap as the set-primary list before its final items.
        itemSyntaxPosition = itemSyntaxPosition + 1

        'start / stop
        oChildParam = Functions.InitializeMyCommandItem()
        firstNewItem = firstNewItem + 1
        itemSyntaxPosition = itemSyntaxPosition + 1
        oChildParam.Index = firstNewItem
        oChildParam.DisplayName = "start / stop"
        ' Neither this item nor the parent's start / stop item sets a Switch. The words start and
        ' stop appear only as the values of the two combo entries below.
        oChildParam.InputControlType = InputControlTypeEnum.ComboBox
        oChildParam.ForceTextValueColorToSwitchColor = True
        oChildParam.IsRequired = True
        ' Called with (True, True) before any entry is added, then once with (False, False) as the
        ' index argument of each SetComboBoxData call. The order of these three lines therefore
        ' decides which indexes start and stop receive.
        IncrementComboIndex(True, True)
        SetComboBoxData(oChildParam.ComboBoxItems, "start", "start", IncrementComboIndex(False, False))
        SetComboBoxData(oChildParam.ComboBoxItems, "stop", "stop", IncrementComboIndex(False, False))
        ' The connection fields use group 2's colour, but this combo uses group 1's.
        oChildParam.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oChildParam.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem) = oChildParam

        ' Four items sit at indexes 0 to 3, so Count is 4.
        ob_CurrentCommandItemCollection.Count = firstNewItem + 1

        Return ob_CurrentCommandItemCollection
    End Function
End Module

Module MapAdmin
    ''' <summary>
    ''' Returns the parent list of thirteen items. Twelve carry a child list from another
    ''' initializer, and the last is a help item with none.
    ''' </summary>
    Public Function InitializeMapAdminData() As MyCommandItemCollection
        Dim ob_CurrentCommandItemCollection As MyCommandItemCollection
        ' The leaf lists set this to False. This list leaves IsEndOfBranch unset, whereas each
        ' leaf list sets it True.
        ob_CurrentCommandItemCollection.ExtractDataOfSelectedItemOnly = True
        ob_CurrentCommandItemCollection.CurrentlySelectedItemIndex = -1

        Dim firstNewItem As Integer = -1
        ' Keeps the global's value on entry. Each reset below makes every child initializer start
        ' from that same base; with 5 on entry, both MapAdmin_SetPrimary and MapAdmin_StartStop
        ' see 5 and raise it to 6. The last reset comes before the help item, which calls no
        ' initializer, so the global holds its entry value again when this function returns.
        Dim xCmp1 As Integer = globalNextSyntaxPosition_


        '[command] -display {[\\computername\] path} 
        firstNewItem = firstNewItem + 1
        ' Fields are set directly on the newly grown element. None of these items goes through
        ' Functions.InitializeMyCommandItem, so they carry only the fields assigned here.
        globalNextSyntaxPosition_ = xCmp1
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem).DisplayName = "Display settings"
        ob_CurrentCommandItemCollection.Item(firstNewItem).FullName = "display the current settings for User Name Mapping"
        ' Every sub-command item uses a fixed SyntaxPosition of 6 and the help item 3. These
        ' numbers do not follow the global counter that the child lists use.
        ob_CurrentCommandItemCollection.Item(firstNewItem).SyntaxPosition = 6
        ob_CurrentCommandItemCollection.Item(firstNewItem).Index = firstNewItem
        ' This item has no Switch and runs on double-click. List domain maps and Help are the only
        ' other items that do.
        ob_CurrentCommandItemCollection.Item(firstNewItem).ExecuteOnDBLClick = True 'exec now
        ' The child initializer runs during this assignment, after the reset above. Moving the
        ' reset below this line would let the previous child's increment carry over into this one.
        ob_CurrentCommandItemCollection.Item(firstNewItem).SubCommandsCollection = MapAdmin_DisplaySettings.InitializeMapAdminDisplaySettingsData


        '[command] [\\computername\] add {-user name} {-group name} [-fullname name]
        '           [-description text] [-wu user] [-ug group_id [UNIX_user1 [,UNIX_user2 . . .]]]
        '           {-uu user_id [NT_domain_user1 [,NT_domain_user2 . . .]]} [-wg group] 
        firstNewItem = firstNewItem + 1
        globalNextSyntaxPosition_ = xCmp1
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ' The add item and the ones that follow differ from Display settings by carrying a Switch
        ' word that names the sub-command.
        ob_CurrentCommandItemCollection.Item(firstNewItem).DisplayName = "add mapping"
        ob_CurrentCommandItemCollection.Item(firstNewItem).FullName = "Create a new mapping for a user or group"
        ob_CurrentCommandItemCollection.Item(firstNewItem).SyntaxPosition = 6
        ob_CurrentCommandItemCollection.Item(firstNewItem).Switch = "add"
        ob_CurrentCommandItemCollection.Item(firstNewItem).Index = firstNewItem
        ob_CurrentCommandItemCollection.Item(firstNewItem).SubCommandsCollection = MapAdmin_Add.InitializeMapAdminAddData


        '[command] adddomainmap {-d NT_domain [-NIS domain] [-PWGRP path]}
        firstNewItem = firstNewItem + 1
        globalNextSyntaxPosition_ = xCmp1
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem).DisplayName = "add domain map"
        ob_CurrentCommandItemCollection.Item(firstNewItem).FullName = "Add a simple map between a Windows domain and an NIS domain or password and group files"
        ob_CurrentCommandItemCollection.Item(firstNewItem).SyntaxPosition = 6
        ob_CurrentCommandItemCollection.Item(firstNewItem).Switch = "adddomainmap"
        ob_CurrentCommandItemCollection.Item(firstNewItem).Index = firstNewItem
        ob_CurrentCommandItemCollection.Item(firstNewItem).SubCommandsCollection = MapAdmin_AddDomainMap.InitializeMapAdminAddDomainMapData


        '[command] backup {-f file}
        firstNewItem = firstNewItem + 1
        globalNextSyntaxPosition_ = xCmp1
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem).DisplayName = "backup"
        ob_CurrentCommandItemCollection.Item(firstNewItem).FullName = "Save User Name Mapping configuration and mapping data to file"
        ob_CurrentCommandItemCollection.Item(firstNewItem).SyntaxPosition = 6
        ob_CurrentCommandItemCollection.Item(firstNewItem).Switch = "backup"
        ob_CurrentCommandItemCollection.Item(firstNewItem).Index = firstNewItem
        ob_CurrentCommandItemCollection.Item(firstNewItem).SubCommandsCollection = MapAdmin_Backup.InitializeMapAdminBackupData


        '[command] config
        firstNewItem = firstNewItem + 1
        globalNextSyntaxPosition_ = xCmp1
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem).DisplayName = "Configure"
        ob_CurrentCommandItemCollection.Item(firstNewItem).FullName = "Specify general settings for User Name Mapping"
        ob_CurrentCommandItemCollection.Item(firstNewItem).SyntaxPosition = 6
        ob_CurrentCommandItemCollection.Item(firstNewItem).Switch = "config"
        ob_CurrentCommandItemCollection.Item(firstNewItem).Index = firstNewItem
        ob_CurrentCommandItemCollection.Item(firstNewItem).SubCommandsCollection = MapAdmin_Configure.InitializeMapAdminConfigureData


        '[command] delete [\\computername\] [-user name] [-group name]
        firstNewItem = firstNewItem + 1
        globalNextSyntaxPosition_ = xCmp1
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem).DisplayName = "delete mapping"
        ob_CurrentCommandItemCollection.Item(firstNewItem).FullName = "Remove the mapping for a user or group"
        ob_CurrentCommandItemCollection.Item(firstNewItem).SyntaxPosition = 6
        ob_CurrentCommandItemCollection.Item(firstNewItem).Switch = "delete"
        ob_CurrentCommandItemCollection.Item(firstNewItem).Index = firstNewItem
        ob_CurrentCommandItemCollection.Item(firstNewItem).SubCommandsCollection = MapAdmin_Delete.InitializeMapAdminDeleteData


        '[command] list [\\computername\] [-user name] [-detail]
        firstNewItem = firstNewItem + 1
        globalNextSyntaxPosition_ = xCmp1
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem).DisplayName = "list"
        ob_CurrentCommandItemCollection.Item(firstNewItem).FullName = "Display information about user and group mappings"
        ob_CurrentCommandItemCollection.Item(firstNewItem).SyntaxPosition = 6
        ob_CurrentCommandItemCollection.Item(firstNewItem).Switch = "list"
        ob_CurrentCommandItemCollection.Item(firstNewItem).Index = firstNewItem
        ob_CurrentCommandItemCollection.Item(firstNewItem).SubCommandsCollection = MapAdmin_List.InitializeMapAdminListData

        '[command] listdomainmaps
        firstNewItem = firstNewItem + 1
        globalNextSyntaxPosition_ = xCmp1
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem).DisplayName = "list domain maps"
        ob_CurrentCommandItemCollection.Item(firstNewItem).FullName = "List the Windows domains that are mapped to NIS domains or password and group files"
        ob_CurrentCommandItemCollection.Item(firstNewItem).SyntaxPosition = 6
        ob_CurrentCommandItemCollection.Item(firstNewItem).Switch = "listdomainmaps"
        ob_CurrentCommandItemCollection.Item(firstNewItem).Index = firstNewItem

        ob_CurrentCommandItemCollection.Item(firstNewItem).ExecuteOnDBLClick = True 'exec now
        ob_CurrentCommandItemCollection.Item(firstNewItem).SubCommandsCollection = MapAdmin_DisplaySettings.InitializeMapAdminDisplaySettingsData

        '[command] removedomainmap -d NT_domain [-NIS domain]
        firstNewItem = firstNewItem + 1
        globalNextSyntaxPosition_ = xCmp1
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem).DisplayName = "rem domain map"
        ob_CurrentCommandItemCollection.Item(firstNewItem).FullName = "Remove a simple map between a Windows domain and an NIS domain"
        ob_CurrentCommandItemCollection.Item(firstNewItem).SyntaxPosition = 6
        ob_CurrentCommandItemCollection.Item(firstNewItem).Switch = "removedomainmap"
        ob_CurrentCommandItemCollection.Item(firstNewItem).Index = firstNewItem
        ob_CurrentCommandItemCollection.Item(firstNewItem).SubCommandsCollection = MapAdmin_RemoveDomainMap.InitializeMapAdminRemoveDomainMapData

        '[command] restore [-f] filename
        firstNewItem = firstNewItem + 1
        globalNextSyntaxPosition_ = xCmp1
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem).DisplayName = "restore"
        ob_CurrentCommandItemCollection.Item(firstNewItem).FullName = "Replace configuration and mapping data with data from the file"
        ob_CurrentCommandItemCollection.Item(firstNewItem).SyntaxPosition = 6
        ob_CurrentCommandItemCollection.Item(firstNewItem).Switch = "restore"
        ob_CurrentCommandItemCollection.Item(firstNewItem).Index = firstNewItem
        ob_CurrentCommandItemCollection.Item(firstNewItem).SubCommandsCollection = MapAdmin_Restore.InitializeMapAdminRestoreData


        '[command] setprimary {-user name [-uugrp path] [-wugrp path] 
        '                     [UNIX_user_id | NT_domain_user]}
        firstNewItem = firstNewItem + 1
        globalNextSyntaxPosition_ = xCmp1
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem).DisplayName = "set primary"
        ob_CurrentCommandItemCollection.Item(firstNewItem).FullName = "Specify which mapping is the primary mapping for a UNIX user or group with multiple mappings."
        ob_CurrentCommandItemCollection.Item(firstNewItem).SyntaxPosition = 6
        ob_CurrentCommandItemCollection.Item(firstNewItem).Switch = "setprimary"
        ob_CurrentCommandItemCollection.Item(firstNewItem).Index = firstNewItem
        ' The child list built here is the seven-item set-primary list defined above, numbered
        ' from the reset base.
        ob_CurrentCommandItemCollection.Item(firstNewItem).SubCommandsCollection = MapAdmin_SetPrimary.InitializeMapAdminSetPrimaryData

        '[command] start | stop
        firstNewItem = firstNewItem + 1
        globalNextSyntaxPosition_ = xCmp1
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ' This item sets no Switch. The words start and stop exist only as combo entries in the
        ' list MapAdmin_StartStop returns.
        ob_CurrentCommandItemCollection.Item(firstNewItem).DisplayName = "start / stop"
        ob_CurrentCommandItemCollection.Item(firstNewItem).FullName = "Start or stop the User Name Mapping service"
        ob_CurrentCommandItemCollection.Item(firstNewItem).SyntaxPosition = 6
        ob_CurrentCommandItemCollection.Item(firstNewItem).Index = firstNewItem
        ob_CurrentCommandItemCollection.Item(firstNewItem).SubCommandsCollection = MapAdmin_StartStop.InitializeMapAdminStartStopData


        '[command] -help
        firstNewItem = firstNewItem + 1
        globalNextSyntaxPosition_ = xCmp1
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem).DisplayName = "Help"
        ' Only the help item uses SyntaxPosition 3 and has no child list. Its -? switch differs
        ' from the /? of the MSIZap help item.
        ob_CurrentCommandItemCollection.Item(firstNewItem).SyntaxPosition = 3
        ob_CurrentCommandItemCollection.Item(firstNewItem).Switch = "-?"
        ob_CurrentCommandItemCollection.Item(firstNewItem).Index = firstNewItem
        ob_CurrentCommandItemCollection.Item(firstNewItem).ExecuteOnDBLClick = True ' exec now


        ' Thirteen items sit at indexes 0 to 12, so Count is 13.
        ob_CurrentCommandItemCollection.Count = firstNewItem + 1

        Return ob_CurrentCommandItemCollection
    End Function
End Module
