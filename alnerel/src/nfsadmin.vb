' Builds the nested option tree for an NFS administration command. A top-level collection offers
' server, client and help entries. The server entry offers eleven actions, and each action points
' to a leaf collection of input fields. Every builder fills a MyCommandItemCollection by growing
' its item array one entry at a time and sets Count from the last index used. All builders share
' the global counter globalNextSyntaxPosition_: a parent bumps it once, keeps that value as its
' base and resets the counter to the base before each child call, so sibling branches number their
' fields from the same starting point. Leaf builders bump the counter once and number their fields
' upward from it in a local copy that is never written back.
Imports alnerel.Declarations
Imports alnerel.Arrays
Imports alnerel.Functions

Module NFSAdmin_Server_CreateGroup
    ''' <summary>
    ''' Returns the four input fields of the create-group action: computer name, user name, password
    ''' and the required group name. The function name is the result variable. Its flags are set
    ''' first, then each field starts from a fresh InitializeMyCommandItem() value, is appended with
    ''' ReDim Preserve, and Count is set last.
    ''' </summary>
    Public Function InitializeNFSAdminServerCreateGroupData() As MyCommandItemCollection

        ' Leaf flags: this collection is marked as the end of a branch and sets
        ' ExtractDataOfSelectedItemOnly to False, while the parent menus set it to True.
        InitializeNFSAdminServerCreateGroupData.ExtractDataOfSelectedItemOnly = False
        InitializeNFSAdminServerCreateGroupData.IsEndOfBranch = True
        ' -1 is below the first valid index 0, so no field starts out selected.
        InitializeNFSAdminServerCreateGroupData.CurrentlySelectedItemIndex = -1
        Dim NewItem As New MyCommandItem
        ' TotalItems holds the last used array index. Starting it at -1 makes the first field
        ' index 0, and Count becomes TotalItems + 1 at the end.
        Dim TotalItems As Integer = -1

        ' Advance the shared counter once for this collection; the fields take positions above it.
        ' For example, if the counter is 6 on entry it becomes 7, and computer name, user name and
        ' password get 8, 9 and 10.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1


        ' NewData_ is a local running position. Because it is never assigned back to the global,
        ' the shared counter keeps the value set above when this function returns.
        Dim NewData_ As Integer = globalNextSyntaxPosition_

        'computer name
        NewItem = InitializeMyCommandItem()
        ' Both counters advance together for each field: TotalItems gives the array slot and
        ' NewData_ gives the syntax position.
        TotalItems = TotalItems + 1
        NewData_ = NewData_ + 1

        NewItem.Index = TotalItems
        NewItem.DisplayName = "Computer Name"
        ' Computer name, user name and password use the same shared-values group numbers, 54, 52
        ' and 53, in every leaf builder in this file.
        NewItem.SharedValuesGroupIndex = 54
        NewItem.InputControlType = InputControlTypeEnum.TextBox
        ' The connection fields use the group 3 background; the action's own required fields below
        ' use group 1.
        NewItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        ' The field's place follows from the running NewData_ value, so reordering these blocks
        ' also reorders the positions.
        NewItem.SyntaxPosition = NewData_

        ' ReDim Preserve grows the array to TotalItems + 1 entries and keeps the earlier fields;
        ' the new last slot is then filled.
        ReDim Preserve InitializeNFSAdminServerCreateGroupData.item(TotalItems)
        InitializeNFSAdminServerCreateGroupData.item(TotalItems) = NewItem
        'end computer name


        'user name
        NewItem = InitializeMyCommandItem()
        TotalItems = TotalItems + 1
        NewData_ = NewData_ + 1

        NewItem.Index = TotalItems
        NewItem.DisplayName = "user name"
        ' Only the user name and password fields carry a switch; computer name has none.
        NewItem.Switch = "-u"
        NewItem.SharedValuesGroupIndex = 52
        NewItem.InputControlType = InputControlTypeEnum.TextBox
        NewItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        NewItem.SyntaxPosition = NewData_

        ReDim Preserve InitializeNFSAdminServerCreateGroupData.item(TotalItems)
        InitializeNFSAdminServerCreateGroupData.item(TotalItems) = NewItem
        'end user name

        'password
        NewItem = InitializeMyCommandItem()
        TotalItems = TotalItems + 1
        NewData_ = NewData_ + 1

        NewItem.Index = TotalItems
        NewItem.DisplayName = "password"
        NewItem.Switch = "-p"

        ' The same dependency string appears on the password field of every leaf builder here.
        NewItem.DependencyPolicies = "-u^14~24"
        NewItem.IsPassword = True
        NewItem.SharedValuesGroupIndex = 53
        NewItem.InputControlType = InputControlTypeEnum.TextBox
        NewItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        NewItem.SyntaxPosition = NewData_

        ReDim Preserve InitializeNFSAdminServerCreateGroupData.item(TotalItems)
        InitializeNFSAdminServerCreateGroupData.item(TotalItems) = NewItem
        'end password
        NewData_ = NewData_ + 1

        'group name
        NewItem = InitializeMyCommandItem()
        TotalItems = TotalItems + 1
        NewData_ = NewData_ + 1

        NewItem.Index = TotalItems
        NewItem.DisplayName = "group name"
        NewItem.InputControlType = InputControlTypeEnum.TextBox
        ' Group name is the only required field in this collection.
        NewItem.IsRequired = True
        ' IncrementComboIndex(True, True) is called for each required action field in this file,
        ' whether or not combo entries follow it.
        IncrementComboIndex(True, True)
        NewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        NewItem.SyntaxPosition = NewData_

        ReDim Preserve InitializeNFSAdminServerCreateGroupData.item(TotalItems)
        InitializeNFSAdminServerCreateGroupData.item(TotalItems) = NewItem
        'end group name

        InitializeNFSAdminServerCreateGroupData.Count = TotalItems + 1

    End Function
End Module

Module NFSAdmin_Server_ListLocks
    ''' <summary>
    ''' Returns only the three connection fields (computer name, user name and password) with no
    ''' action-specific field. The List locks, list groups and list members entries in the server
    ''' menu all call this builder.
    ''' </summary>
    Public Function InitializeNFSAdminServerListLocksData() As MyCommandItemCollection

        InitializeNFSAdminServerListLocksData.ExtractDataOfSelectedItemOnly = False
        InitializeNFSAdminServerListLocksData.IsEndOfBranch = True
        InitializeNFSAdminServerListLocksData.CurrentlySelectedItemIndex = -1
        Dim NewItem As New MyCommandItem
        Dim TotalItems As Integer = -1

        ' Same single bump as the other leaf builders, so the three fields sit one, two and three
        ' above the new counter value.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1


        Dim NewData_ As Integer = globalNextSyntaxPosition_

        'computer name
        NewItem = InitializeMyCommandItem()
        TotalItems = TotalItems + 1
        NewData_ = NewData_ + 1

        NewItem.Index = TotalItems
        NewItem.DisplayName = "Computer Name"
        NewItem.SharedValuesGroupIndex = 54
        NewItem.InputControlType = InputControlTypeEnum.TextBox
        NewItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        NewItem.SyntaxPosition = NewData_

        ReDim Preserve InitializeNFSAdminServerListLocksData.item(TotalItems)
        InitializeNFSAdminServerListLocksData.item(TotalItems) = NewItem
        'end computer name


        'user name
        NewItem = InitializeMyCommandItem()
        TotalItems = TotalItems + 1
        NewData_ = NewData_ + 1

        NewItem.Index = TotalItems
        NewItem.DisplayName = "user name"
        NewItem.Switch = "-u"
        NewItem.SharedValuesGroupIndex = 52
        NewItem.InputControlType = InputControlTypeEnum.TextBox
        NewItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        NewItem.SyntaxPosition = NewData_

        ReDim Preserve InitializeNFSAdminServerListLocksData.item(TotalItems)
        InitializeNFSAdminServerListLocksData.item(TotalItems) = NewItem
        'end user name

        'password
        NewItem = InitializeMyCommandItem()
        TotalItems = TotalItems + 1
        NewData_ = NewData_ + 1

        NewItem.Index = TotalItems
        NewItem.DisplayName = "password"
        NewItem.Switch = "-p"
        NewItem.SharedValuesGroupIndex = 53
        NewItem.DependencyPolicies = "-u^14~24"
        NewItem.IsPassword = True
        NewItem.InputControlType = InputControlTypeEnum.TextBox
        NewItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        NewItem.SyntaxPosition = NewData_

        ReDim Preserve InitializeNFSAdminServerListLocksData.item(TotalItems)
        InitializeNFSAdminServerListLocksData.item(TotalItems) = NewItem
        'end password

        InitializeNFSAdminServerListLocksData.Count = TotalItems + 1

    End Function
End Module

Module NFSAdmin_Server_ReleaseLocks
    ''' <summary>
    ''' Returns the connection fields plus a required client field that offers one preset combo
    ''' entry besides typed text.
    ''' </summary>
    Public Function InitializeNFSAdminServerReleaseLocksData() As MyCommandItemCollection

        InitializeNFSAdminServerReleaseLocksData.ExtractDataOfSelectedItemOnly = False
        InitializeNFSAdminServerReleaseLocksData.IsEndOfBranch = True
        InitializeNFSAdminServerReleaseLocksData.CurrentlySelectedItemIndex = -1
        Dim NewItem As New MyCommandItem
        Dim TotalItems As Integer = -1

        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1


        Dim NewData_ As Integer = globalNextSyntaxPosition_

        'computer name
        NewItem = InitializeMyCommandItem()
        TotalItems = TotalItems + 1
        NewData_ = NewData_ + 1

        NewItem.Index = TotalItems
        NewItem.DisplayName = "Computer Name"
        NewItem.SharedValuesGroupIndex = 54
        NewItem.InputControlType = InputControlTypeEnum.TextBox
        NewItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        NewItem.SyntaxPosition = NewData_

        ReDim Preserve InitializeNFSAdminServerReleaseLocksData.item(TotalItems)
        InitializeNFSAdminServerReleaseLocksData.item(TotalItems) = NewItem
        'end computer name


        'user name
        NewItem = InitializeMyCommandItem()
        TotalItems = TotalItems + 1
        NewData_ = NewData_ + 1

        NewItem.Index = TotalItems
        NewItem.DisplayName = "user name"
        NewItem.Switch = "-u"
        NewItem.SharedValuesGroupIndex = 52
        NewItem.InputControlType = InputControlTypeEnum.TextBox
        NewItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        NewItem.SyntaxPosition = NewData_

        ReDim Preserve InitializeNFSAdminServerReleaseLocksData.item(TotalItems)
        InitializeNFSAdminServerReleaseLocksData.item(TotalItems) = NewItem
        'end user name

        'password
        NewItem = InitializeMyCommandItem()
        TotalItems = TotalItems + 1
        NewData_ = NewData_ + 1

        NewItem.Index = TotalItems
        NewItem.DisplayName = "password"
        NewItem.Switch = "-p"

        NewItem.DependencyPolicies = "-u^14~24"
        NewItem.IsPassword = True
        NewItem.SharedValuesGroupIndex = 53
        NewItem.InputControlType = InputControlTypeEnum.TextBox
        NewItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        NewItem.SyntaxPosition = NewData_

        ReDim Preserve InitializeNFSAdminServerReleaseLocksData.item(TotalItems)
        InitializeNFSAdminServerReleaseLocksData.item(TotalItems) = NewItem
        'end password
        NewData_ = NewData_ + 1

        'client
        NewItem = InitializeMyCommandItem()
        TotalItems = TotalItems + 1
        NewData_ = NewData_ + 1

        NewItem.Index = TotalItems
        NewItem.DisplayName = "client"
        ' Unlike the group-name fields, this one is a text-and-combo control, so it also gets
        ' combo entries below.
        NewItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        NewItem.IsRequired = True
        ' The (True, True) call runs before SetComboBoxData, and the entry's index comes from the
        ' (False, False) call evaluated as its argument. The start/stop setting field uses the
        ' same order.
        IncrementComboIndex(True, True)
        ' Adds a single entry built from the texts "all clients" and "all".
        SetComboBoxData(NewItem.ComboBoxItems, "all clients", "all", IncrementComboIndex(False, False))
        NewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        NewItem.SyntaxPosition = NewData_

        ReDim Preserve InitializeNFSAdminServerReleaseLocksData.item(TotalItems)
        InitializeNFSAdminServerReleaseLocksData.item(TotalItems) = NewItem
        'end client

        InitializeNFSAdminServerReleaseLocksData.Count = TotalItems + 1

    End Function
End Module

Module NFSAdmin_Server_RenameGroup
    ''' <summary>
    ''' Returns the connection fields plus two required fields, old name then new name, in that
    ''' order.
    ''' </summary>
    Public Function InitializeNFSAdminServerRenameGroupData() As MyCommandItemCollection

        InitializeNFSAdminServerRenameGroupData.ExtractDataOfSelectedItemOnly = False
        InitializeNFSAdminServerRenameGroupData.IsEndOfBranch = True
        InitializeNFSAdminServerRenameGroupData.CurrentlySelectedItemIndex = -1
        Dim NewItem As New MyCommandItem
        Dim TotalItems As Integer = -1

        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1


        Dim NewData_ As Integer = globalNextSyntaxPosition_

        'computer name
        NewItem = InitializeMyCommandItem()
        TotalItems = TotalItems + 1
        NewData_ = NewData_ + 1

        NewItem.Index = TotalItems
        NewItem.DisplayName = "Computer Name"
        NewItem.SharedValuesGroupIndex = 54
        NewItem.InputControlType = InputControlTypeEnum.TextBox
        NewItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        NewItem.SyntaxPosition = NewData_

        ReDim Preserve InitializeNFSAdminServerRenameGroupData.item(TotalItems)
        InitializeNFSAdminServerRenameGroupData.item(TotalItems) = NewItem
        'end computer name


        'user name
        NewItem = InitializeMyCommandItem()
        TotalItems = TotalItems + 1
        NewData_ = NewData_ + 1

        NewItem.Index = TotalItems
        NewItem.DisplayName = "user name"
        NewItem.Switch = "-u"
        NewItem.SharedValuesGroupIndex = 52
        NewItem.InputControlType = InputControlTypeEnum.TextBox
        NewItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        NewItem.SyntaxPosition = NewData_

        ReDim Preserve InitializeNFSAdminServerRenameGroupData.item(TotalItems)
        InitializeNFSAdminServerRenameGroupData.item(TotalItems) = NewItem
        'end user name

        'password
        NewItem = InitializeMyCommandItem()
        TotalItems = TotalItems + 1
        NewData_ = NewData_ + 1

        NewItem.Index = TotalItems
        NewItem.DisplayName = "password"
        NewItem.Switch = "-p"

        NewItem.DependencyPolicies = "-u^14~24"
        NewItem.IsPassword = True
        NewItem.SharedValuesGroupIndex = 53
        NewItem.InputControlType = InputControlTypeEnum.TextBox
        NewItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        NewItem.SyntaxPosition = NewData_

        ReDim Preserve InitializeNFSAdminServerRenameGroupData.item(TotalItems)
        InitializeNFSAdminServerRenameGroupData.item(TotalItems) = NewItem
        'end password
        NewData_ = NewData_ + 1

        'old name
        NewItem = InitializeMyCommandItem()
        TotalItems = TotalItems + 1
        NewData_ = NewData_ + 1

        NewItem.Index = TotalItems
        NewItem.DisplayName = "old name"
        NewItem.InputControlType = InputControlTypeEnum.TextBox
        NewItem.IsRequired = True
        IncrementComboIndex(True, True)
        NewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        NewItem.SyntaxPosition = NewData_

        ReDim Preserve InitializeNFSAdminServerRenameGroupData.item(TotalItems)
        InitializeNFSAdminServerRenameGroupData.item(TotalItems) = NewItem
        'end old name

        'new name
        NewItem = InitializeMyCommandItem()
        TotalItems = TotalItems + 1
        NewData_ = NewData_ + 1

        NewItem.Index = TotalItems
        NewItem.DisplayName = "new name"
        NewItem.InputControlType = InputControlTypeEnum.TextBox
        NewItem.IsRequired = True
        ' Each required field makes its own IncrementComboIndex(True, True) call, so this builder
        ' makes two such calls.
        IncrementComboIndex(True, True)
        NewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        NewItem.SyntaxPosition = NewData_

        ReDim Preserve InitializeNFSAdminServerRenameGroupData.item(TotalItems)
        InitializeNFSAdminServerRenameGroupData.item(TotalItems) = NewItem
        'end new name

        InitializeNFSAdminServerRenameGroupData.Count = TotalItems + 1

    End Function
End Module

Module NFSAdmin_Server_StartStop
    ''' <summary>
    ''' Returns the connection fields plus a required setting field. Its two combo entries carry the
    ''' words start and stop, and the parent start/stop server entry sets no switch of its own.
    ''' </summary>
    Public Function InitializeNFSAdminServerStartStopData() As MyCommandItemCollection

        InitializeNFSAdminServerStartStopData.ExtractDataOfSelectedItemOnly = False
        InitializeNFSAdminServerStartStopData.IsEndOfBranch = True
        InitializeNFSAdminServerStartStopData.CurrentlySelectedItemIndex = -1
        Dim NewItem As New MyCommandItem
        Dim TotalItems As Integer = -1

        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1


        Dim NewData_ As Integer = globalNextSyntaxPosition_

        'computer name
        NewItem = InitializeMyCommandItem()
        TotalItems = TotalItems + 1
        NewData_ = NewData_ + 1

        NewItem.Index = TotalItems
        NewItem.DisplayName = "Computer Name"
        NewItem.SharedValuesGroupIndex = 54
        NewItem.InputControlType = InputControlTypeEnum.TextBox
        NewItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        NewItem.SyntaxPosition = NewData_

        ReDim Preserve InitializeNFSAdminServerStartStopData.item(TotalItems)
        InitializeNFSAdminServerStartStopData.item(TotalItems) = NewItem
        'end computer name


        'user name
        NewItem = InitializeMyCommandItem()
        TotalItems = TotalItems + 1
        NewData_ = NewData_ + 1

        NewItem.Index = TotalItems
        NewItem.DisplayName = "user name"
        NewItem.Switch = "-u"
        NewItem.SharedValuesGroupIndex = 52
        NewItem.InputControlType = InputControlTypeEnum.TextBox
        NewItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        NewItem.SyntaxPosition = NewData_

        ReDim Preserve InitializeNFSAdminServerStartStopData.item(TotalItems)
        InitializeNFSAdminServerStartStopData.item(TotalItems) = NewItem
        'end user name

        'password
        NewItem = InitializeMyCommandItem()
        TotalItems = TotalItems + 1
        NewData_ = NewData_ + 1

        NewItem.Index = TotalItems
        NewItem.DisplayName = "password"
        NewItem.Switch = "-p"

        NewItem.DependencyPolicies = "-u^14~24"
        NewItem.IsPassword = True
        NewItem.SharedValuesGroupIndex = 53
        NewItem.InputControlType = InputControlTypeEnum.TextBox
        NewItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        NewItem.SyntaxPosition = NewData_

        ReDim Preserve InitializeNFSAdminServerStartStopData.item(TotalItems)
        InitializeNFSAdminServerStartStopData.item(TotalItems) = NewItem
        'end password
        NewData_ = NewData_ + 1

        'setting
        NewItem = InitializeMyCommandItem()
        TotalItems = TotalItems + 1
        NewData_ = NewData_ + 1

        NewItem.Index = TotalItems
        NewItem.DisplayName = "setting"
        NewItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        NewItem.IsRequired = True
        ' This setting field is the only one in the file that sets
        ' ForceTextValueColorToSwitchColor.
        NewItem.ForceTextValueColorToSwitchColor = True
        IncrementComboIndex(True, True)
        ' Two entries follow, each taking its index from a new IncrementComboIndex(False, False)
        ' call made after the (True, True) call above; keep that order when adding entries.
        SetComboBoxData(NewItem.ComboBoxItems, "Start the Server for NFS service", "start", IncrementComboIndex(False, False))
        SetComboBoxData(NewItem.ComboBoxItems, " stop the Server for NFS service", "stop", IncrementComboIndex(False, False))
        NewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        NewItem.SyntaxPosition = NewData_

        ReDim Preserve InitializeNFSAdminServerStartStopData.item(TotalItems)
        InitializeNFSAdminServerStartStopData.item(TotalItems) = NewItem
        'end setting

        InitializeNFSAdminServerStartStopData.Count = TotalItems + 1

    End Function
End Module

Module NFSAdmin_Server
    ''' <summary>
    ''' Returns the eleven server actions. Each entry's SubCommandsCollection is filled at once by
    ''' calling a leaf builder, so building this menu also builds every action's fields.
    ''' </summary>
    Public Function InitializeNFSAdminServerData() As MyCommandItemCollection

        ' This menu sets ExtractDataOfSelectedItemOnly to True and leaves IsEndOfBranch unset,
        ' unlike the leaf collections.
        InitializeNFSAdminServerData.ExtractDataOfSelectedItemOnly = True
        InitializeNFSAdminServerData.CurrentlySelectedItemIndex = -1
        Dim TotalItems As Integer = -1

        ' Bump once and keep the result in NewData_ as the base for all children.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1


        Dim NewData_ As Integer = globalNextSyntaxPosition_

        TotalItems = TotalItems + 1
        ' Reset the shared counter to the base before each child call. Each child then bumps it
        ' once, so every action's fields are numbered from the same base instead of after the
        ' previous action's. The first reset changes nothing.
        globalNextSyntaxPosition_ = NewData_

        ' Grow the array by one, then set the new element's fields in place.
        ReDim Preserve InitializeNFSAdminServerData.item(TotalItems)

        InitializeNFSAdminServerData.item(TotalItems).DisplayName = "List locks"
        InitializeNFSAdminServerData.item(TotalItems).FullName = "List all locks held by clients"
        ' Every action in this menu uses the fixed SyntaxPosition 8 rather than the NewData_ base.
        InitializeNFSAdminServerData.item(TotalItems).SyntaxPosition = 8
        InitializeNFSAdminServerData.item(TotalItems).Switch = "-l"
        InitializeNFSAdminServerData.item(TotalItems).Index = TotalItems
        ' ExecuteOnDBLClick is set only on the list-style actions: List locks, list groups and
        ' list members.
        InitializeNFSAdminServerData.item(TotalItems).ExecuteOnDBLClick = True
        ' Building the leaf collection moves the shared counter; the reset before the next entry
        ' undoes that.
        InitializeNFSAdminServerData.item(TotalItems).SubCommandsCollection = InitializeNFSAdminServerListLocksData()

        TotalItems = TotalItems + 1
        globalNextSyntaxPosition_ = NewData_

        ReDim Preserve InitializeNFSAdminServerData.item(TotalItems)

        InitializeNFSAdminServerData.item(TotalItems).DisplayName = "Release locks"
        InitializeNFSAdminServerData.item(TotalItems).FullName = "Release the locks held by a client or by all clients"
        InitializeNFSAdminServerData.item(TotalItems).SyntaxPosition = 8
        InitializeNFSAdminServerData.item(TotalItems).Switch = "-r"
        InitializeNFSAdminServerData.item(TotalItems).Index = TotalItems
        InitializeNFSAdminServerData.item(TotalItems).SubCommandsCollection = InitializeNFSAdminServerReleaseLocksData()

        TotalItems = TotalItems + 1
        globalNextSyntaxPosition_ = NewData_

        ReDim Preserve InitializeNFSAdminServerData.item(TotalItems)

        InitializeNFSAdminServerData.item(TotalItems).DisplayName = "start/stop server"
        InitializeNFSAdminServerData.item(TotalItems).FullName = "Start or stop the Server for NFS service"
        InitializeNFSAdminServerData.item(TotalItems).SyntaxPosition = 8
        ' No Switch is set for this action; the words start and stop appear only in its child's
        ' setting entries.
        InitializeNFSAdminServerData.item(TotalItems).Index = TotalItems
        InitializeNFSAdminServerData.item(TotalItems).SubCommandsCollection = InitializeNFSAdminServerStartStopData()

        TotalItems = TotalItems + 1
        globalNextSyntaxPosition_ = NewData_

        ReDim Preserve InitializeNFSAdminServerData.item(TotalItems)

        InitializeNFSAdminServerData.item(TotalItems).DisplayName = "configuration"
        InitializeNFSAdminServerData.item(TotalItems).FullName = " general settings for Server for NFS"
        InitializeNFSAdminServerData.item(TotalItems).SyntaxPosition = 8
        ' From here on the switches are plain words rather than dash options.
        InitializeNFSAdminServerData.item(TotalItems).Switch = "config"
        InitializeNFSAdminServerData.item(TotalItems).Index = TotalItems
        InitializeNFSAdminServerData.item(TotalItems).SubCommandsCollection = InitializeNFSAdminServerConfigurationData()

        TotalItems = TotalItems + 1
        globalNextSyntaxPosition_ = NewData_

        ReDim Preserve InitializeNFSAdminServerData.item(TotalItems)

        InitializeNFSAdminServerData.item(TotalItems).DisplayName = "create group"
        InitializeNFSAdminServerData.item(TotalItems).FullName = "Create a new client group"
        InitializeNFSAdminServerData.item(TotalItems).SyntaxPosition = 8
        InitializeNFSAdminServerData.item(TotalItems).Switch = "creategroup"
        InitializeNFSAdminServerData.item(TotalItems).Index = TotalItems
        InitializeNFSAdminServerData.item(TotalItems).SubCommandsCollection = InitializeNFSAdminServerCreateGroupData()

        TotalItems = TotalItems + 1
        globalNextSyntaxPosition_ = NewData_

        ReDim Preserve InitializeNFSAdminServerData.item(TotalItems)

        InitializeNFSAdminServerData.item(TotalItems).DisplayName = "list groups"
        InitializeNFSAdminServerData.item(TotalItems).FullName = "Display the names of all client groups"
        InitializeNFSAdminServerData.item(TotalItems).SyntaxPosition = 8
        InitializeNFSAdminServerData.item(TotalItems).Switch = "listgroups"
        InitializeNFSAdminServerData.item(TotalItems).Index = TotalItems
        InitializeNFSAdminServerData.item(TotalItems).ExecuteOnDBLClick = True
        ' Reuses the List locks builder, so this action offers the same three connection fields,
        ' and a change to that builder changes both.
        InitializeNFSAdminServerData.item(TotalItems).SubCommandsCollection = InitializeNFSAdminServerListLocksData()

        TotalItems = TotalItems + 1
        globalNextSyntaxPosition_ = NewData_

        ReDim Preserve InitializeNFSAdminServerData.item(TotalItems)

        InitializeNFSAdminServerData.item(TotalItems).DisplayName = "delete group"
        InitializeNFSAdminServerData.item(TotalItems).FullName = "Remove a client group"
        InitializeNFSAdminServerData.item(TotalItems).SyntaxPosition = 8
        InitializeNFSAdminServerData.item(TotalItems).Switch = "deletegroup"
        InitializeNFSAdminServerData.item(TotalItems).Index = TotalItems
        ' Reuses the create group builder, so delete group gets the same required group name
        ' field.
        InitializeNFSAdminServerData.item(TotalItems).SubCommandsCollection = InitializeNFSAdminServerCreateGroupData()

        TotalItems = TotalItems + 1
        globalNextSyntaxPosition_ = NewData_

        ReDim Preserve InitializeNFSAdminServerData.item(TotalItems)

        InitializeNFSAdminServerData.item(TotalItems).DisplayName = "rename group"
        InitializeNFSAdminServerData.item(TotalItems).FullName = "Change the name of a client group "
        InitializeNFSAdminServerData.item(TotalItems).SyntaxPosition = 8
        InitializeNFSAdminServerData.item(TotalItems).Switch = "renamegroup"
        InitializeNFSAdminServerData.item(TotalItems).Index = TotalItems
        InitializeNFSAdminServerData.item(TotalItems).SubCommandsCollection = InitializeNFSAdminServerRenameGroupData()

        TotalItems = TotalItems + 1
        globalNextSyntaxPosition_ = NewData_

        ReDim Preserve InitializeNFSAdminServerData.item(TotalItems)

        InitializeNFSAdminServerData.item(TotalItems).DisplayName = "add members"
        InitializeNFSAdminServerData.item(TotalItems).FullName = "Add Host to a client group"
        InitializeNFSAdminServerData.item(TotalItems).SyntaxPosition = 8
        InitializeNFSAdminServerData.item(TotalItems).Switch = "addmembers"
        InitializeNFSAdminServerData.item(TotalItems).Index = TotalItems
        InitializeNFSAdminServerData.item(TotalItems).SubCommandsCollection = InitializeNFSAdminServerAddMembersData()

        TotalItems = TotalItems + 1
        globalNextSyntaxPosition_ = NewData_

        ReDim Preserve InitializeNFSAdminServerData.item(TotalItems)

        InitializeNFSAdminServerData.item(TotalItems).DisplayName = "list members"
        InitializeNFSAdminServerData.item(TotalItems).FullName = "List the host computers in a client group"
        InitializeNFSAdminServerData.item(TotalItems).SyntaxPosition = 8
        InitializeNFSAdminServerData.item(TotalItems).Switch = "listmembers"
        InitializeNFSAdminServerData.item(TotalItems).Index = TotalItems
        InitializeNFSAdminServerData.item(TotalItems).ExecuteOnDBLClick = True
        ' Also reuses the List locks builder, which makes three actions that share it.
        InitializeNFSAdminServerData.item(TotalItems).SubCommandsCollection = InitializeNFSAdminServerListLocksData()

        TotalItems = TotalItems + 1
        globalNextSyntaxPosition_ = NewData_

        ReDim Preserve InitializeNFSAdminServerData.item(TotalItems)

        InitializeNFSAdminServerData.item(TotalItems).DisplayName = "delete members"
        InitializeNFSAdminServerData.item(TotalItems).FullName = "Remove client from a client group"
        InitializeNFSAdminServerData.item(TotalItems).SyntaxPosition = 8
        InitializeNFSAdminServerData.item(TotalItems).Switch = "deletemembers"
        InitializeNFSAdminServerData.item(TotalItems).Index = TotalItems
        ' Reuses the builder that add members uses, so both actions get identical fields.
        InitializeNFSAdminServerData.item(TotalItems).SubCommandsCollection = InitializeNFSAdminServerAddMembersData()

        ' Eleven entries, so Count is 11.
        InitializeNFSAdminServerData.Count = TotalItems + 1
    End Function
End Module

Module NFSAdmin
    ''' <summary>
    ''' Returns the top menu with three entries: server, client and help. Server and client each
    ''' carry a full subtree built on the spot.
    ''' </summary>
    Public Function InitializeNFSAdminData() As MyCommandItemCollection

        InitializeNFSAdminData.ExtractDataOfSelectedItemOnly = True
        InitializeNFSAdminData.CurrentlySelectedItemIndex = -1
        Dim TotalItems As Integer = -1

        ' Bump once. Unlike the server menu, the top entries take this base itself as their
        ' SyntaxPosition. Example: a counter of 0 becomes 1, so server, client and help all have
        ' position 1, and the server menu then bumps the counter to 2 for its own base.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1


        Dim NewData_ As Integer = globalNextSyntaxPosition_

        TotalItems = TotalItems + 1
        ' Reset before each entry so the client subtree starts from the same base as the server
        ' subtree.
        globalNextSyntaxPosition_ = NewData_

        ReDim Preserve InitializeNFSAdminData.item(TotalItems)
        InitializeNFSAdminData.item(TotalItems).DisplayName = "server "
        InitializeNFSAdminData.item(TotalItems).FullName = "manage Server for Network File System (NFS)"
        InitializeNFSAdminData.item(TotalItems).SyntaxPosition = NewData_
        InitializeNFSAdminData.item(TotalItems).Switch = "server"
        InitializeNFSAdminData.item(TotalItems).Index = TotalItems
        InitializeNFSAdminData.item(TotalItems).ExecuteOnDBLClick = True

        ' Building the server subtree here also builds all eleven action leaf collections beneath
        ' it.
        InitializeNFSAdminData.item(TotalItems).SubCommandsCollection = InitializeNFSAdminServerData()

        TotalItems = TotalItems + 1
        globalNextSyntaxPosition_ = NewData_

        ReDim Preserve InitializeNFSAdminData.item(TotalItems)
        InitializeNFSAdminData.item(TotalItems).DisplayName = "Client"
        InitializeNFSAdminData.item(TotalItems).FullName = "manage Client for Network File System (NFS)"
        InitializeNFSAdminData.item(TotalItems).SyntaxPosition = NewData_
        InitializeNFSAdminData.item(TotalItems).Switch = "client"
        InitializeNFSAdminData.item(TotalItems).Index = TotalItems
        InitializeNFSAdminData.item(TotalItems).ExecuteOnDBLClick = True

        ' The client subtree is built here in the same way, after the counter reset above.
        InitializeNFSAdminData.item(TotalItems).SubCommandsCollection = InitializeNFSAdminClientData()

        TotalItems = TotalItems + 1
        globalNextSyntaxPosition_ = NewData_

        ' Help sets no FullName and no SubCommandsCollection; its switch is "/?".
        ReDim Preserve InitializeNFSAdminData.item(TotalItems)
        InitializeNFSAdminData.item(TotalItems).DisplayName = "Help"
        InitializeNFSAdminData.item(TotalItems).SyntaxPosition = NewData_
        InitializeNFSAdminData.item(TotalItems).Switch = "/?"
        InitializeNFSAdminData.item(TotalItems).Index = TotalItems
        InitializeNFSAdminData.item(TotalItems).ExecuteOnDBLClick = True

        ' Three entries, so Count is 3.
        InitializeNFSAdminData.Count = TotalItems + 1
    End Function
End Module
