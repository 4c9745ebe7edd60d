''' <summary>
''' Builds the netsh wlan parameter lists that a command tree shows for connect, delete, disconnect,
''' export profile, and the set autoconfig, blockednetworks, createalluserprofile and profileorder
''' commands. Each builder creates a MyCommandItemCollection and appends items one at a time by
''' growing its Item array with ReDim Preserve. It numbers each item by Index and SyntaxPosition,
''' then sets Count and returns the collection. All builders share the counter
''' globalNextSyntaxPosition_: a leaf builder advances it by exactly one and numbers its own items
''' locally from that value. The WLAN_Delete menu resets the counter to its own position before and
''' after each child builder it calls, so every child branch starts from the same base. Every
''' interface field uses the NicName shared-values group, and every leaf list ends with a Help item
''' whose switch is "?".
''' </summary>
Module WLAN_Connect
    ''' <summary>
    ''' Shared-values group ids used by the netsh builders of this part: 43 is the interface (NIC)
    ''' name group, the id that the sibling builders set literally.
    ''' </summary>
    Public Enum SharedValuesGroupStruct
        ''' <summary>
        ''' Every interface= item in this file takes its SharedValuesGroupIndex from this member.
        ''' Changing the number moves all of them into another group at once, and they would then no
        ''' longer match any code that uses 43 directly.
        ''' </summary>
        NicName = 43
    End Enum
    ''' <summary>
    ''' Returns the leaf list for connecting. Every field except Help is marked required here,
    ''' unlike the delete-profile, disconnect and export builders, which leave some fields without
    ''' IsRequired.
    ''' </summary>
    Public Function InitializeNetshWLANConnectData() As MyCommandItemCollection
        Dim tempCommandItemCollection As New MyCommandItemCollection
        ' Leaf lists set this False and IsEndOfBranch True. The WLAN_Delete menu is the one
        ' collection here that sets ExtractDataOfSelectedItemOnly True and leaves IsEndOfBranch
        ' unset, so keep this pair together when copying a builder for a new leaf.
        tempCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        tempCommandItemCollection.IsEndOfBranch = True
        ' -1 lies outside the item array, so no item starts out selected.
        tempCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tempCmdItm As New MyCommandItem
        ' Starts at -1 so the first += 1 gives index 0. The same value is the upper bound passed
        ' to ReDim Preserve and the Index stored on the item, so it always ends one below Count.
        Dim tempLastItemIndex As Integer = -1
        Dim tempSyntaxPosition As Integer
        ' The shared counter moves forward by exactly one per leaf call, however many items
        ' follow. For example, if it is 10 on entry it becomes 11, then ssid= gets 12, name= 13,
        ' interface= 14 and Help 15, and the counter is still 11 when the function returns.
        globalNextSyntaxPosition_ += 1
        tempSyntaxPosition = globalNextSyntaxPosition_
        ' Parameter items start from InitializeMyCommandItem, while the Help item below starts
        ' from New MyCommandItem. Help therefore carries only what is set on it plus the type's
        ' defaults.
        tempCmdItm = InitializeMyCommandItem()
        tempLastItemIndex += 1
        ' Incremented before it is assigned, so the first item sits one past the position this
        ' call took from the shared counter.
        tempSyntaxPosition += 1
        tempCmdItm.Index = tempLastItemIndex
        tempCmdItm.DisplayName = "SSID/Wireless Network Name"
        tempCmdItm.Switch = "ssid="
        tempCmdItm.InputControlType = InputControlTypeEnum.TextBox
        tempCmdItm.IsRequired = True
        tempCmdItm.AutoQuote = True
        ' Every non-Help field in this file sets this flag and AutoQuote, and each switch ends in
        ' "=". Keep both flags on any new parameter of the same key=value form.
        tempCmdItm.ConcatenateTextValueToPrevText = True
        tempCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempCmdItm.SyntaxPosition = tempSyntaxPosition
        ' ReDim Preserve grows the array to tempLastItemIndex + 1 slots and keeps the items
        ' already stored. Without it, the assignment on the next line would fall outside the
        ' array.
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex) = tempCmdItm
        tempCmdItm = InitializeMyCommandItem()
        tempLastItemIndex += 1
        tempSyntaxPosition += 1
        tempCmdItm.Index = tempLastItemIndex
        tempCmdItm.DisplayName = "wireless profile name"
        tempCmdItm.Switch = "name="
        tempCmdItm.InputControlType = InputControlTypeEnum.TextBox
        tempCmdItm.IsRequired = True
        tempCmdItm.AutoQuote = True
        tempCmdItm.ConcatenateTextValueToPrevText = True
        tempCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempCmdItm.SyntaxPosition = tempSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex) = tempCmdItm
        tempCmdItm = InitializeMyCommandItem()
        tempLastItemIndex += 1
        tempSyntaxPosition += 1
        tempCmdItm.Index = tempLastItemIndex
        tempCmdItm.DisplayName = "interface name"
        tempCmdItm.Switch = "interface="
        ' Places this field in the same shared group as every other interface= item in this file,
        ' and gives it the NicName browse dialog type instead of plain typing only.
        tempCmdItm.SharedValuesGroupIndex = SharedValuesGroupStruct.NicName
        tempCmdItm.InputControlType = InputControlTypeEnum.TextBox
        tempCmdItm.BrowseDialogType = BrowseDialogTypeStruct.NicName
        tempCmdItm.IsRequired = True
        tempCmdItm.AutoQuote = True
        tempCmdItm.ConcatenateTextValueToPrevText = True
        tempCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempCmdItm.SyntaxPosition = tempSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex) = tempCmdItm
        ' Help gets no input control. It is flagged as the help item, executes on double-click and
        ' takes the last syntax position in the list.
        tempCmdItm = New MyCommandItem
        tempLastItemIndex += 1
        tempSyntaxPosition += 1
        tempCmdItm.Index = tempLastItemIndex
        tempCmdItm.DisplayName = "Help"
        tempCmdItm.Switch = "?"
        tempCmdItm.ExecuteOnDBLClick = True
        tempCmdItm.PermanentBgColor = globalHelpItemBackgroundColoR_
        tempCmdItm.IsHelpItem = True
        tempCmdItm.SyntaxPosition = tempSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex) = tempCmdItm
        ' Count is kept separately from the array length and must be set after the last item. Here
        ' tempLastItemIndex is 3, so Count is 4.
        tempCommandItemCollection.Count = tempLastItemIndex + 1
        ' Assigning to the function name sets the return value, so the caller receives the
        ' finished collection.
        InitializeNetshWLANConnectData = tempCommandItemCollection
    End Function

End Module


Module WLAN_Delete_Profile
    ''' <summary>
    ''' Leaf list for deleting a profile. It is also the child collection that the WLAN_Delete menu
    ''' attaches under its profile entry.
    ''' </summary>
    Public Function InitializeNetshWLANDeleteProfileData() As MyCommandItemCollection
        Dim tempCommandItemCollection As New MyCommandItemCollection
        tempCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        tempCommandItemCollection.IsEndOfBranch = True
        tempCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tempCmdItm As New MyCommandItem
        Dim tempLastItemIndex As Integer = -1
        Dim tempSyntaxPosition As Integer
        ' Advances the shared counter by one, as the connect builder does. When called from
        ' WLAN_Delete, the counter has just been reset to that menu's position, so these items are
        ' numbered from there.
        globalNextSyntaxPosition_ += 1
        tempSyntaxPosition = globalNextSyntaxPosition_
        tempCmdItm = InitializeMyCommandItem()
        tempLastItemIndex += 1
        tempSyntaxPosition += 1
        tempCmdItm.Index = tempLastItemIndex
        tempCmdItm.DisplayName = "profile name"
        tempCmdItm.Switch = "name="
        tempCmdItm.InputControlType = InputControlTypeEnum.TextBox
        ' Only the profile name is marked required here. The interface field below never sets
        ' IsRequired, so whether it is required depends on what InitializeMyCommandItem returns.
        tempCmdItm.IsRequired = True
        tempCmdItm.AutoQuote = True
        tempCmdItm.ConcatenateTextValueToPrevText = True
        tempCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempCmdItm.SyntaxPosition = tempSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex) = tempCmdItm
        tempCmdItm = InitializeMyCommandItem()
        tempLastItemIndex += 1
        tempSyntaxPosition += 1
        tempCmdItm.Index = tempLastItemIndex
        tempCmdItm.DisplayName = "interface name"
        tempCmdItm.Switch = "interface="
        tempCmdItm.SharedValuesGroupIndex = SharedValuesGroupStruct.NicName
        tempCmdItm.InputControlType = InputControlTypeEnum.TextBox
        tempCmdItm.BrowseDialogType = BrowseDialogTypeStruct.NicName
        tempCmdItm.AutoQuote = True
        tempCmdItm.ConcatenateTextValueToPrevText = True
        tempCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempCmdItm.SyntaxPosition = tempSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex) = tempCmdItm
        tempCmdItm = New MyCommandItem
        tempLastItemIndex += 1
        tempSyntaxPosition += 1
        tempCmdItm.Index = tempLastItemIndex
        tempCmdItm.DisplayName = "Help"
        tempCmdItm.Switch = "?"
        tempCmdItm.ExecuteOnDBLClick = True
        tempCmdItm.PermanentBgColor = globalHelpItemBackgroundColoR_
        tempCmdItm.IsHelpItem = True
        tempCmdItm.SyntaxPosition = tempSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex) = tempCmdItm
        ' Two parameters plus Help give a last index of 2 and a Count of 3.
        tempCommandItemCollection.Count = tempLastItemIndex + 1
        InitializeNetshWLANDeleteProfileData = tempCommandItemCollection
    End Function

End Module


''' <summary>
''' The only menu-level builder in this file. Instead of parameters, it lists alternatives, and each
''' alternative carries its own child collection.
''' </summary>
Module WLAN_Delete
    Public Function InitializeNetshWLANDeleteData() As MyCommandItemCollection
        Dim tempCommandItemCollection As New MyCommandItemCollection
        ' True here, unlike every leaf in this file, and IsEndOfBranch is left unset.
        tempCommandItemCollection.ExtractDataOfSelectedItemOnly = True
        tempCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tempLastItemIndex As Integer = -1
        ' All three entries of this menu get this one position, whereas leaf items each get their
        ' own.
        Dim tempSuperListSyntaxPosition As Integer
        globalNextSyntaxPosition_ += 1
        tempSuperListSyntaxPosition = globalNextSyntaxPosition_
        tempLastItemIndex += 1
        ' Resets the shared counter to this menu's position before each child is built, so every
        ' child branch numbers from the same base. For example, a counter of 10 on entry becomes
        ' 11. After the filter child it is reset to 11, and the profile child advances it to 12
        ' and numbers name= 13, interface= 14 and Help 15. It is then reset to 11 again.
        globalNextSyntaxPosition_ = tempSuperListSyntaxPosition
        ' Unlike the leaf builders, this menu writes properties straight onto the array slot after
        ' ReDim Preserve instead of through a separate item variable.
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex).DisplayName = "filter"
        tempCommandItemCollection.Item(tempLastItemIndex).FullName = "Remove a wireless network from the wireless allowed or blocked list"
        tempCommandItemCollection.Item(tempLastItemIndex).SyntaxPosition = tempSuperListSyntaxPosition
        tempCommandItemCollection.Item(tempLastItemIndex).Switch = "filter"
        tempCommandItemCollection.Item(tempLastItemIndex).Index = tempLastItemIndex
        ' The child builder runs at this point, so it reads the counter as reset two lines above.
        tempCommandItemCollection.Item(tempLastItemIndex).SubCommandsCollection = InitializeNetshWLANAddFilterData()
        tempLastItemIndex += 1
        ' Undoes whatever the filter child did to the shared counter, so the profile child below
        ' also starts from this menu's position.
        globalNextSyntaxPosition_ = tempSuperListSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex).DisplayName = "profile"
        tempCommandItemCollection.Item(tempLastItemIndex).FullName = "Remove a WLAN profile from one or multiple interfaces"
        tempCommandItemCollection.Item(tempLastItemIndex).SyntaxPosition = tempSuperListSyntaxPosition
        tempCommandItemCollection.Item(tempLastItemIndex).Switch = "profile"
        tempCommandItemCollection.Item(tempLastItemIndex).Index = tempLastItemIndex
        ' Attaches the delete-profile leaf defined above as this entry's children. It is built
        ' now, using the counter value set on the line before.
        tempCommandItemCollection.Item(tempLastItemIndex).SubCommandsCollection = InitializeNetshWLANDeleteProfileData()
        tempLastItemIndex += 1
        ' Reset after the last child as well, so the caller finds the counter at this menu's
        ' position when the function returns.
        globalNextSyntaxPosition_ = tempSuperListSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        ' This Help entry sets only display name, position, switch, index and double-click
        ' execution, and it has no child collection.
        tempCommandItemCollection.Item(tempLastItemIndex).DisplayName = "Help"
        tempCommandItemCollection.Item(tempLastItemIndex).SyntaxPosition = tempSuperListSyntaxPosition
        tempCommandItemCollection.Item(tempLastItemIndex).Switch = "?"
        tempCommandItemCollection.Item(tempLastItemIndex).Index = tempLastItemIndex
        tempCommandItemCollection.Item(tempLastItemIndex).ExecuteOnDBLClick = True
        ' Three entries give a Count of 3.
        tempCommandItemCollection.Count = tempLastItemIndex + 1
        InitializeNetshWLANDeleteData = tempCommandItemCollection
    End Function

End Module

Module WLAN_Disconnect
    ''' <summary>
    ''' Leaf list for disconnecting: just an interface field and Help.
    ''' </summary>
    Public Function InitializeNetshWLANDisconnectData() As MyCommandItemCollection
        Dim tempCommandItemCollection As New MyCommandItemCollection
        tempCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        tempCommandItemCollection.IsEndOfBranch = True
        tempCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tempCmdItm As New MyCommandItem
        Dim tempLastItemIndex As Integer = -1
        Dim tempSyntaxPosition As Integer
        ' With the counter at 20 on entry, it becomes 21, interface= gets 22 and Help gets 23.
        globalNextSyntaxPosition_ += 1
        tempSyntaxPosition = globalNextSyntaxPosition_
        tempCmdItm = InitializeMyCommandItem()
        tempLastItemIndex += 1
        tempSyntaxPosition += 1
        tempCmdItm.Index = tempLastItemIndex
        tempCmdItm.DisplayName = "interface name"
        tempCmdItm.Switch = "interface="
        ' This interface field does not set IsRequired, unlike the interface fields of connect,
        ' set autoconfig and set profileorder.
        tempCmdItm.SharedValuesGroupIndex = SharedValuesGroupStruct.NicName
        tempCmdItm.InputControlType = InputControlTypeEnum.TextBox
        tempCmdItm.BrowseDialogType = BrowseDialogTypeStruct.NicName
        tempCmdItm.AutoQuote = True
        tempCmdItm.ConcatenateTextValueToPrevText = True
        tempCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempCmdItm.SyntaxPosition = tempSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex) = tempCmdItm
        tempCmdItm = New MyCommandItem
        tempLastItemIndex += 1
        tempSyntaxPosition += 1
        tempCmdItm.Index = tempLastItemIndex
        tempCmdItm.DisplayName = "Help"
        tempCmdItm.Switch = "?"
        tempCmdItm.ExecuteOnDBLClick = True
        tempCmdItm.PermanentBgColor = globalHelpItemBackgroundColoR_
        tempCmdItm.IsHelpItem = True
        tempCmdItm.SyntaxPosition = tempSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex) = tempCmdItm
        ' One parameter plus Help gives a Count of 2.
        tempCommandItemCollection.Count = tempLastItemIndex + 1
        InitializeNetshWLANDisconnectData = tempCommandItemCollection
    End Function

End Module


Module WLAN_Export_Profile
    ''' <summary>
    ''' Leaf list for exporting a profile. None of its three fields sets IsRequired, so whether any
    ''' of them must be filled depends on the defaults from InitializeMyCommandItem.
    ''' </summary>
    Public Function InitializeNetshWLANExportProfileData() As MyCommandItemCollection
        Dim tempCommandItemCollection As New MyCommandItemCollection
        tempCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        tempCommandItemCollection.IsEndOfBranch = True
        tempCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tempCmdItm As New MyCommandItem
        Dim tempLastItemIndex As Integer = -1
        Dim tempSyntaxPosition As Integer
        globalNextSyntaxPosition_ += 1
        tempSyntaxPosition = globalNextSyntaxPosition_
        tempCmdItm = InitializeMyCommandItem()
        tempLastItemIndex += 1
        tempSyntaxPosition += 1
        tempCmdItm.Index = tempLastItemIndex
        tempCmdItm.DisplayName = "folder"
        tempCmdItm.Switch = "folder="
        tempCmdItm.InputControlType = InputControlTypeEnum.TextBox
        ' Uses the Folder browse type instead of NicName. It is the only field in this file with
        ' that dialog type.
        tempCmdItm.BrowseDialogType = BrowseDialogTypeStruct.Folder
        tempCmdItm.AutoQuote = True
        tempCmdItm.ConcatenateTextValueToPrevText = True
        tempCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempCmdItm.SyntaxPosition = tempSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex) = tempCmdItm
        tempCmdItm = InitializeMyCommandItem()
        tempLastItemIndex += 1
        tempSyntaxPosition += 1
        tempCmdItm.Index = tempLastItemIndex
        tempCmdItm.DisplayName = "profile name"
        tempCmdItm.Switch = "name="
        tempCmdItm.InputControlType = InputControlTypeEnum.TextBox
        tempCmdItm.AutoQuote = True
        tempCmdItm.ConcatenateTextValueToPrevText = True
        tempCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempCmdItm.SyntaxPosition = tempSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex) = tempCmdItm
        tempCmdItm = InitializeMyCommandItem()
        tempLastItemIndex += 1
        tempSyntaxPosition += 1
        tempCmdItm.Index = tempLastItemIndex
        tempCmdItm.DisplayName = "interface name"
        tempCmdItm.Switch = "interface="
        tempCmdItm.SharedValuesGroupIndex = SharedValuesGroupStruct.NicName
        tempCmdItm.InputControlType = InputControlTypeEnum.TextBox
        tempCmdItm.BrowseDialogType = BrowseDialogTypeStruct.NicName
        tempCmdItm.AutoQuote = True
        tempCmdItm.ConcatenateTextValueToPrevText = True
        tempCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempCmdItm.SyntaxPosition = tempSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex) = tempCmdItm
        tempCmdItm = New MyCommandItem
        tempLastItemIndex += 1
        tempSyntaxPosition += 1
        tempCmdItm.Index = tempLastItemIndex
        tempCmdItm.DisplayName = "Help"
        tempCmdItm.Switch = "?"
        tempCmdItm.ExecuteOnDBLClick = True
        tempCmdItm.PermanentBgColor = globalHelpItemBackgroundColoR_
        tempCmdItm.IsHelpItem = True
        tempCmdItm.SyntaxPosition = tempSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex) = tempCmdItm
        ' Three parameters plus Help give a last index of 3 and a Count of 4.
        tempCommandItemCollection.Count = tempLastItemIndex + 1
        InitializeNetshWLANExportProfileData = tempCommandItemCollection
    End Function

End Module

Module WLAN_Set_AutoConfig
    ''' <summary>
    ''' Leaf list for set autoconfig: a required yes/no combo on enabled= and a required interface
    ''' field.
    ''' </summary>
    Public Function InitializeNetshWLANSetAutoConfigData() As MyCommandItemCollection
        Dim tempCommandItemCollection As New MyCommandItemCollection
        tempCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        tempCommandItemCollection.IsEndOfBranch = True
        tempCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tempCmdItm As New MyCommandItem
        Dim tempLastItemIndex As Integer = -1
        Dim tempSyntaxPosition As Integer
        globalNextSyntaxPosition_ += 1
        tempSyntaxPosition = globalNextSyntaxPosition_
        tempCmdItm = InitializeMyCommandItem()
        tempLastItemIndex += 1
        tempSyntaxPosition += 1
        tempCmdItm.Index = tempLastItemIndex
        tempCmdItm.DisplayName = "enabled"
        tempCmdItm.Switch = "enabled="
        ' ComboBox restricts this field to the listed entries, which is why both choices
        ' must be added below.
        tempCmdItm.InputControlType = InputControlTypeEnum.ComboBox
        tempCmdItm.IsRequired = True
        ' Called once with both arguments True, and its result is discarded, before any entry is
        ' added. Each SetComboBoxData call below then takes its index from a separate call with
        ' both arguments False, in the order written.
        IncrementComboIndex(True, True)
        ' Each entry passes the same text for both string arguments and is added in list order, so
        ' "yes" comes before "no".
        SetComboBoxData(tempCmdItm.ComboBoxItems, "yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(tempCmdItm.ComboBoxItems, "no", "no", IncrementComboIndex(False, False))
        tempCmdItm.AutoQuote = True
        tempCmdItm.ConcatenateTextValueToPrevText = True
        tempCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempCmdItm.SyntaxPosition = tempSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex) = tempCmdItm
        tempCmdItm = InitializeMyCommandItem()
        tempLastItemIndex += 1
        tempSyntaxPosition += 1
        tempCmdItm.Index = tempLastItemIndex
        tempCmdItm.DisplayName = "interface name"
        tempCmdItm.Switch = "interface="
        tempCmdItm.SharedValuesGroupIndex = SharedValuesGroupStruct.NicName
        tempCmdItm.InputControlType = InputControlTypeEnum.TextBox
        tempCmdItm.BrowseDialogType = BrowseDialogTypeStruct.NicName
        tempCmdItm.IsRequired = True
        tempCmdItm.AutoQuote = True
        tempCmdItm.ConcatenateTextValueToPrevText = True
        tempCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempCmdItm.SyntaxPosition = tempSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex) = tempCmdItm
        tempCmdItm = New MyCommandItem
        tempLastItemIndex += 1
        tempSyntaxPosition += 1
        tempCmdItm.Index = tempLastItemIndex
        tempCmdItm.DisplayName = "Help"
        tempCmdItm.Switch = "?"
        tempCmdItm.ExecuteOnDBLClick = True
        tempCmdItm.PermanentBgColor = globalHelpItemBackgroundColoR_
        tempCmdItm.IsHelpItem = True
        tempCmdItm.SyntaxPosition = tempSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex) = tempCmdItm
        ' Two parameters plus Help give a Count of 3.
        tempCommandItemCollection.Count = tempLastItemIndex + 1
        InitializeNetshWLANSetAutoConfigData = tempCommandItemCollection
    End Function

End Module

Module WLAN_Set_BlockedNetworks
    ''' <summary>
    ''' Leaf list for set blockednetworks: a single required show/hide combo and Help, with no
    ''' interface field.
    ''' </summary>
    Public Function InitializeNetshWLANSetBlockedNetworksData() As MyCommandItemCollection
        Dim tempCommandItemCollection As New MyCommandItemCollection
        tempCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        tempCommandItemCollection.IsEndOfBranch = True
        tempCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tempCmdItm As New MyCommandItem
        Dim tempLastItemIndex As Integer = -1
        Dim tempSyntaxPosition As Integer
        globalNextSyntaxPosition_ += 1
        tempSyntaxPosition = globalNextSyntaxPosition_
        tempCmdItm = InitializeMyCommandItem()
        tempLastItemIndex += 1
        tempSyntaxPosition += 1
        tempCmdItm.Index = tempLastItemIndex
        tempCmdItm.DisplayName = "display"
        tempCmdItm.Switch = "display="
        tempCmdItm.InputControlType = InputControlTypeEnum.ComboBox
        tempCmdItm.IsRequired = True
        ' Same combo pattern as set autoconfig: one call with both arguments True whose result is
        ' dropped, then one call per entry.
        IncrementComboIndex(True, True)
        SetComboBoxData(tempCmdItm.ComboBoxItems, "show", "show", IncrementComboIndex(False, False))
        SetComboBoxData(tempCmdItm.ComboBoxItems, "hide", "hide", IncrementComboIndex(False, False))
        tempCmdItm.AutoQuote = True
        tempCmdItm.ConcatenateTextValueToPrevText = True
        tempCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempCmdItm.SyntaxPosition = tempSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex) = tempCmdItm
        tempCmdItm = New MyCommandItem
        tempLastItemIndex += 1
        tempSyntaxPosition += 1
        tempCmdItm.Index = tempLastItemIndex
        tempCmdItm.DisplayName = "Help"
        tempCmdItm.Switch = "?"
        tempCmdItm.ExecuteOnDBLClick = True
        tempCmdItm.PermanentBgColor = globalHelpItemBackgroundColoR_
        tempCmdItm.IsHelpItem = True
        tempCmdItm.SyntaxPosition = tempSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex) = tempCmdItm
        ' One parameter plus Help gives a Count of 2.
        tempCommandItemCollection.Count = tempLastItemIndex + 1
        InitializeNetshWLANSetBlockedNetworksData = tempCommandItemCollection
    End Function

End Module

Module WLAN_Set_CreateAllUserProfile
    ''' <summary>
    ''' Same layout as set blockednetworks, but with a required yes/no combo on enabled= and no
    ''' interface field.
    ''' </summary>
    Public Function InitializeNetshWLANSetCreateAllUserProfileData() As MyCommandItemCollection
        Dim tempCommandItemCollection As New MyCommandItemCollection
        tempCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        tempCommandItemCollection.IsEndOfBranch = True
        tempCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tempCmdItm As New MyCommandItem
        Dim tempLastItemIndex As Integer = -1
        Dim tempSyntaxPosition As Integer
        globalNextSyntaxPosition_ += 1
        tempSyntaxPosition = globalNextSyntaxPosition_
        tempCmdItm = InitializeMyCommandItem()
        tempLastItemIndex += 1
        tempSyntaxPosition += 1
        tempCmdItm.Index = tempLastItemIndex
        tempCmdItm.DisplayName = "enabled"
        tempCmdItm.Switch = "enabled="
        tempCmdItm.InputControlType = InputControlTypeEnum.ComboBox
        tempCmdItm.IsRequired = True
        ' Called before the two entries below, as in the other combo builders, so their indexes
        ' come from the calls that follow it.
        IncrementComboIndex(True, True)
        SetComboBoxData(tempCmdItm.ComboBoxItems, "yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(tempCmdItm.ComboBoxItems, "no", "no", IncrementComboIndex(False, False))
        tempCmdItm.AutoQuote = True
        tempCmdItm.ConcatenateTextValueToPrevText = True
        tempCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempCmdItm.SyntaxPosition = tempSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex) = tempCmdItm
        tempCmdItm = New MyCommandItem
        tempLastItemIndex += 1
        tempSyntaxPosition += 1
        tempCmdItm.Index = tempLastItemIndex
        tempCmdItm.DisplayName = "Help"
        tempCmdItm.Switch = "?"
        tempCmdItm.ExecuteOnDBLClick = True
        tempCmdItm.PermanentBgColor = globalHelpItemBackgroundColoR_
        tempCmdItm.IsHelpItem = True
        tempCmdItm.SyntaxPosition = tempSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex) = tempCmdItm
        ' One parameter plus Help gives a Count of 2.
        tempCommandItemCollection.Count = tempLastItemIndex + 1
        InitializeNetshWLANSetCreateAllUserProfileData = tempCommandItemCollection
    End Function

End Module
Module WLAN_Set_ProfileOrder
    ''' <summary>
    ''' Leaf list for set profileorder: three required text fields followed by Help.
    ''' </summary>
    Public Function InitializeNetshWLANSetProfileOrderData() As MyCommandItemCollection
        Dim tempCommandItemCollection As New MyCommandItemCollection
        tempCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        tempCommandItemCollection.IsEndOfBranch = True
        tempCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tempCmdItm As New MyCommandItem
        Dim tempLastItemIndex As Integer = -1
        Dim tempSyntaxPosition As Integer
        ' Four items follow, so with the counter at 5 on entry it becomes 6 and the items get 7,
        ' 8, 9 and 10.
        globalNextSyntaxPosition_ += 1
        tempSyntaxPosition = globalNextSyntaxPosition_
        tempCmdItm = InitializeMyCommandItem()
        tempLastItemIndex += 1
        tempSyntaxPosition += 1
        tempCmdItm.Index = tempLastItemIndex
        tempCmdItm.DisplayName = "Profile Name"
        tempCmdItm.Switch = "name="
        tempCmdItm.InputControlType = InputControlTypeEnum.TextBox
        tempCmdItm.IsRequired = True
        tempCmdItm.AutoQuote = True
        tempCmdItm.ConcatenateTextValueToPrevText = True
        tempCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempCmdItm.SyntaxPosition = tempSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex) = tempCmdItm
        tempCmdItm = InitializeMyCommandItem()
        tempLastItemIndex += 1
        tempSyntaxPosition += 1
        tempCmdItm.Index = tempLastItemIndex
        tempCmdItm.DisplayName = "priority"
        tempCmdItm.Switch = "priority="
        ' A plain TextBox with no combo entries, so this builder sets no list of allowed values
        ' for priority=.
        tempCmdItm.InputControlType = InputControlTypeEnum.TextBox
        tempCmdItm.IsRequired = True
        tempCmdItm.AutoQuote = True
        tempCmdItm.ConcatenateTextValueToPrevText = True
        tempCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempCmdItm.SyntaxPosition = tempSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex) = tempCmdItm
        tempCmdItm = InitializeMyCommandItem()
        tempLastItemIndex += 1
        tempSyntaxPosition += 1
        tempCmdItm.Index = tempLastItemIndex
        tempCmdItm.DisplayName = "interface name"
        tempCmdItm.Switch = "interface="
        ' Shares the NicName group with the other interface= fields in this file.
        tempCmdItm.SharedValuesGroupIndex = SharedValuesGroupStruct.NicName
        tempCmdItm.InputControlType = InputControlTypeEnum.TextBox
        tempCmdItm.BrowseDialogType = BrowseDialogTypeStruct.NicName
        tempCmdItm.IsRequired = True
        tempCmdItm.AutoQuote = True
        tempCmdItm.ConcatenateTextValueToPrevText = True
        tempCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempCmdItm.SyntaxPosition = tempSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex) = tempCmdItm
        tempCmdItm = New MyCommandItem
        tempLastItemIndex += 1
        tempSyntaxPosition += 1
        tempCmdItm.Index = tempLastItemIndex
        tempCmdItm.DisplayName = "Help"
        tempCmdItm.Switch = "?"
        tempCmdItm.ExecuteOnDBLClick = True
        tempCmdItm.PermanentBgColor = globalHelpItemBackgroundColoR_
        tempCmdItm.IsHelpItem = True
        tempCmdItm.SyntaxPosition = tempSyntaxPosition
        ReDim Preserve tempCommandItemCollection.Item(tempLastItemIndex)
        tempCommandItemCollection.Item(tempLastItemIndex) = tempCmdItm
        ' Three parameters plus Help give a last index of 3 and a Count of 4.
        tempCommandItemCollection.Count = tempLastItemIndex + 1
        InitializeNetshWLANSetProfileOrderData = tempCommandItemCollection
    End Function
End Module
