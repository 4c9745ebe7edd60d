''' <summary>
''' Builds the menu level for the seven choices under netsh wlan set. Six entries hold a display
''' name, a description, the command-line switch and a child collection from the matching WLAN_Set_*
''' initializer, and a Help entry comes last. The function fills its own return variable in place,
''' growing the Item array one slot per entry and setting Count at the end. It reserves one syntax
''' position by advancing the shared globalNextSyntaxPosition_ once, and every entry gets that same
''' position, so the entries are alternatives at one level. Before each child initializer runs, the
''' global counter is put back to that position, so each branch starts numbering from the same
''' point.
''' </summary>
Module WLAN_Set
    Public Function InitializeNetshWLANSetData() As MyCommandItemCollection
        ' Set True at this level, while the leaf collections built by the WLAN_Show initializers
        ' set this flag False.
        InitializeNetshWLANSetData.ExtractDataOfSelectedItemOnly = True

        ' The collection starts with no entry selected.
        InitializeNetshWLANSetData.CurrentlySelectedItemIndex = -1
        ' Local slot counter, separate from the collection field of the same name; starting at -1
        ' makes the first increment give slot 0.
        Dim CurrentlySelectedItemIndex As Integer = -1

        ' Reserves one syntax position for the whole level: with the counter at 5 on entry it
        ' becomes 6, and every entry below gets SyntaxPosition 6.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim currentSyntaxPosition As Integer

        currentSyntaxPosition = globalNextSyntaxPosition_
        CurrentlySelectedItemIndex = CurrentlySelectedItemIndex + 1
        ' ReDim Preserve keeps the slots already filled while adding one, and each entry repeats
        ' this grow-then-fill step, so the array length always matches the index just written.
        ReDim Preserve InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex)
        ' Puts the shared counter at this level's position just before the autoconfig child
        ' initializer reads it.
        globalNextSyntaxPosition_ = currentSyntaxPosition

        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).DisplayName = "auto config"
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).FullName = "Enable or disables WLAN Auto Config Service on an interface"
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).SyntaxPosition = currentSyntaxPosition
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).Switch = "autoconfig"
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).Index = CurrentlySelectedItemIndex
        ' Any change the child initializer makes to globalNextSyntaxPosition_ is dropped by the
        ' reset before the next entry, so sibling branches do not inherit each other's numbering.
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).SubCommandsCollection = WLAN_Set_AutoConfig.InitializeNetshWLANSetAutoConfigData()


        CurrentlySelectedItemIndex = CurrentlySelectedItemIndex + 1
        ' Same reset as above: the blocked networks branch sees the counter at this level's
        ' position, 6 in the example, not the value the autoconfig branch left behind.
        globalNextSyntaxPosition_ = currentSyntaxPosition
        ReDim Preserve InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex)
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).DisplayName = "blocked nets"
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).FullName = "Show or hide the blocked networks in the visible network list"
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).SyntaxPosition = currentSyntaxPosition
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).Switch = "blockednetworks"
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).Index = CurrentlySelectedItemIndex
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).SubCommandsCollection = WLAN_Set_BlockedNetworks.InitializeNetshWLANSetBlockedNetworksData()

        CurrentlySelectedItemIndex = CurrentlySelectedItemIndex + 1
        globalNextSyntaxPosition_ = currentSyntaxPosition
        ReDim Preserve InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex)
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).DisplayName = "all user profile"
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).FullName = "Specify whether users are allowed to create all-user profiles, regardless of whether they are members of the Administrators group"
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).SyntaxPosition = currentSyntaxPosition
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).Switch = "createalluserprofile"
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).Index = CurrentlySelectedItemIndex
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).SubCommandsCollection = WLAN_Set_CreateAllUserProfile.InitializeNetshWLANSetCreateAllUserProfileData()

        CurrentlySelectedItemIndex = CurrentlySelectedItemIndex + 1
        ' Every sibling gets this reset before its child initializer, in the order the entries are
        ' listed.
        globalNextSyntaxPosition_ = currentSyntaxPosition
        ReDim Preserve InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex)
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).DisplayName = "profile order"
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).FullName = "Set the preference order of a wireless network profile on a wireless network interface"
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).SyntaxPosition = currentSyntaxPosition
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).Switch = "profileorder"
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).Index = CurrentlySelectedItemIndex
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).SubCommandsCollection = WLAN_Set_ProfileOrder.InitializeNetshWLANSetProfileOrderData()

        CurrentlySelectedItemIndex = CurrentlySelectedItemIndex + 1
        globalNextSyntaxPosition_ = currentSyntaxPosition
        ReDim Preserve InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex)
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).DisplayName = "profile parameter"
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).FullName = "Set parameters in a wireless network profile"
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).SyntaxPosition = currentSyntaxPosition
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).Switch = "profileparameter"
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).Index = CurrentlySelectedItemIndex
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).SubCommandsCollection = WLAN_Set_ProfileParameter.InitializeNetshWLANSetProfileParameterData()

        CurrentlySelectedItemIndex = CurrentlySelectedItemIndex + 1
        globalNextSyntaxPosition_ = currentSyntaxPosition
        ReDim Preserve InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex)
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).DisplayName = "tracing"
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).FullName = "Enable or disable WLAN tracing"
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).SyntaxPosition = currentSyntaxPosition
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).Switch = "tracing"
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).Index = CurrentlySelectedItemIndex
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).SubCommandsCollection = WLAN_Set_Tracing.InitializeNetshWLANSetTracingData()

        CurrentlySelectedItemIndex = CurrentlySelectedItemIndex + 1
        ' The Help entry calls no initializer, so this reset also means the function returns with
        ' globalNextSyntaxPosition_ equal to this level's position.
        globalNextSyntaxPosition_ = currentSyntaxPosition
        ReDim Preserve InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex)
        ' Help has no FullName and no SubCommandsCollection, and among these entries only Help
        ' sets ExecuteOnDBLClick.
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).DisplayName = "Help"
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).SyntaxPosition = currentSyntaxPosition
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).Switch = "?"
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).Index = CurrentlySelectedItemIndex
        InitializeNetshWLANSetData.Item(CurrentlySelectedItemIndex).ExecuteOnDBLClick = True
        ' Count is the last index plus one: seven entries in slots 0 to 6 give 7.
        InitializeNetshWLANSetData.Count = CurrentlySelectedItemIndex + 1
    End Function
End Module
