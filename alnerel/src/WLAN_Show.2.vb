''' <summary>
''' Builds the list of netsh wlan show subcommands as twelve entries: eleven query targets followed
''' by a help entry, and every entry runs on double-click. It follows the same append pattern as the
''' top-level WLAN list, growing the array with ReDim Preserve for each entry and deriving Count
''' from the last index. Four entries (drivers, filters, networks and profiles) also carry a nested
''' collection built by their own module's initializer, while the rest are leaves. Positions come
''' from the shared counter globalNextSyntaxPosition_, which is advanced once here and then rewound
''' before each entry.
''' </summary>
Module WLAN_Show
    Public Function InitializeNetshWLANShowData() As MyCommandItemCollection
        InitializeNetshWLANShowData.ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside the slots 0 to 11, so no entry starts out selected.
        InitializeNetshWLANShowData.CurrentlySelectedItemIndex = -1

        ' Starting at -1 lets each block begin with the same increment, so the first entry lands
        ' in slot 0.
        Dim iCount As Integer = -1
        ' When this is called from the WLAN module, the counter has just been rewound to the
        ' parent's position, so this level sits one deeper; a parent position of 5 gives 6 to
        ' every entry here.
        globalNextSyntaxPosition_ += 1
        Dim iSyntaxPos As Integer = globalNextSyntaxPosition_

        iCount += 1
        ' The counter is rewound before each entry so that the drivers, filters, networks and
        ' profiles initializers each start from this level's position, not from where the previous
        ' child left it.
        globalNextSyntaxPosition_ = iSyntaxPos
        ' One slot is added per entry; Preserve keeps the earlier entries, which a plain ReDim
        ' would discard.
        ReDim Preserve InitializeNetshWLANShowData.Item(iCount)
        InitializeNetshWLANShowData.Item(iCount).DisplayName = "all"
        InitializeNetshWLANShowData.Item(iCount).FullName = "Display the entire collection of information about wireless network adapters, wireless profiles and wireless networks"
        InitializeNetshWLANShowData.Item(iCount).SyntaxPosition = iSyntaxPos
        ' Switch, not DisplayName, carries the netsh keyword, and the two can differ: the next
        ' entry is shown as auto config but its switch is autoconfig.
        InitializeNetshWLANShowData.Item(iCount).Switch = "all"
        InitializeNetshWLANShowData.Item(iCount).Index = iCount
        InitializeNetshWLANShowData.Item(iCount).ExecuteOnDBLClick = True

        iCount += 1
        globalNextSyntaxPosition_ = iSyntaxPos
        ReDim Preserve InitializeNetshWLANShowData.Item(iCount)
        InitializeNetshWLANShowData.Item(iCount).DisplayName = "auto config"
        InitializeNetshWLANShowData.Item(iCount).FullName = "Display whether WLAN AutoConfig service is enabled or disabled"
        InitializeNetshWLANShowData.Item(iCount).SyntaxPosition = iSyntaxPos
        InitializeNetshWLANShowData.Item(iCount).Switch = "autoconfig"
        InitializeNetshWLANShowData.Item(iCount).Index = iCount
        InitializeNetshWLANShowData.Item(iCount).ExecuteOnDBLClick = True

        iCount += 1
        globalNextSyntaxPosition_ = iSyntaxPos
        ReDim Preserve InitializeNetshWLANShowData.Item(iCount)
        InitializeNetshWLANShowData.Item(iCount).DisplayName = "blocked nets"
        InitializeNetshWLANShowData.Item(iCount).FullName = "Display the global setting whether to display or hide blocked networks in the visible network list"
        InitializeNetshWLANShowData.Item(iCount).SyntaxPosition = iSyntaxPos
        InitializeNetshWLANShowData.Item(iCount).Switch = "blockednetworks"
        InitializeNetshWLANShowData.Item(iCount).Index = iCount
        InitializeNetshWLANShowData.Item(iCount).ExecuteOnDBLClick = True

        iCount += 1
        globalNextSyntaxPosition_ = iSyntaxPos
        ReDim Preserve InitializeNetshWLANShowData.Item(iCount)
        ' The display name here is all user profile, while the switch is the single token
        ' createalluserprofile.
        InitializeNetshWLANShowData.Item(iCount).DisplayName = "all user profile"
        InitializeNetshWLANShowData.Item(iCount).FullName = "whether everyone is allowed to create all user profiles"
        InitializeNetshWLANShowData.Item(iCount).SyntaxPosition = iSyntaxPos
        InitializeNetshWLANShowData.Item(iCount).Switch = "createalluserprofile"
        InitializeNetshWLANShowData.Item(iCount).Index = iCount
        InitializeNetshWLANShowData.Item(iCount).ExecuteOnDBLClick = True

        iCount += 1
        globalNextSyntaxPosition_ = iSyntaxPos
        ReDim Preserve InitializeNetshWLANShowData.Item(iCount)
        ' drivers both runs on double-click and opens a nested collection; it is the first of the
        ' four entries here that do both.
        InitializeNetshWLANShowData.Item(iCount).DisplayName = "drivers"
        InitializeNetshWLANShowData.Item(iCount).FullName = "Display the properties of the wireless adapter drivers on the computer"
        InitializeNetshWLANShowData.Item(iCount).SyntaxPosition = iSyntaxPos
        InitializeNetshWLANShowData.Item(iCount).Switch = "drivers"
        InitializeNetshWLANShowData.Item(iCount).Index = iCount
        InitializeNetshWLANShowData.Item(iCount).ExecuteOnDBLClick = True
        ' The child initializer runs while the counter holds this level's position, so its own
        ' entries are numbered from the next one.
        InitializeNetshWLANShowData.Item(iCount).SubCommandsCollection = WLAN_Show_Drivers.InitializeNetshWLANShowDriversData()

        iCount += 1
        globalNextSyntaxPosition_ = iSyntaxPos
        ReDim Preserve InitializeNetshWLANShowData.Item(iCount)
        InitializeNetshWLANShowData.Item(iCount).DisplayName = "filters"
        InitializeNetshWLANShowData.Item(iCount).FullName = "Display the current list of allowed and blocked wireless networks"
        InitializeNetshWLANShowData.Item(iCount).SyntaxPosition = iSyntaxPos
        InitializeNetshWLANShowData.Item(iCount).Switch = "filters"
        InitializeNetshWLANShowData.Item(iCount).Index = iCount
        InitializeNetshWLANShowData.Item(iCount).ExecuteOnDBLClick = True
        ' filters, like drivers, keeps ExecuteOnDBLClick True alongside its nested collection.
        InitializeNetshWLANShowData.Item(iCount).SubCommandsCollection = WLAN_Show_Filters.InitializeNetshWLANShowFiltersData()

        iCount += 1
        globalNextSyntaxPosition_ = iSyntaxPos
        ReDim Preserve InitializeNetshWLANShowData.Item(iCount)
        InitializeNetshWLANShowData.Item(iCount).DisplayName = "interfaces"
        InitializeNetshWLANShowData.Item(iCount).FullName = "Display a list of the current wireless interfaces on a computer"
        InitializeNetshWLANShowData.Item(iCount).SyntaxPosition = iSyntaxPos
        InitializeNetshWLANShowData.Item(iCount).Switch = "interfaces"
        InitializeNetshWLANShowData.Item(iCount).Index = iCount
        ' interfaces is a leaf: it runs on double-click and has no nested collection.
        InitializeNetshWLANShowData.Item(iCount).ExecuteOnDBLClick = True

        iCount += 1
        globalNextSyntaxPosition_ = iSyntaxPos
        ReDim Preserve InitializeNetshWLANShowData.Item(iCount)
        InitializeNetshWLANShowData.Item(iCount).DisplayName = "networks"
        InitializeNetshWLANShowData.Item(iCount).FullName = "Display a list of wireless networks that are visible on the computer"
        InitializeNetshWLANShowData.Item(iCount).SyntaxPosition = iSyntaxPos
        InitializeNetshWLANShowData.Item(iCount).Switch = "networks"
        InitializeNetshWLANShowData.Item(iCount).Index = iCount
        InitializeNetshWLANShowData.Item(iCount).ExecuteOnDBLClick = True
        InitializeNetshWLANShowData.Item(iCount).SubCommandsCollection = WLAN_Show_Networks.InitializeNetshWLANShowNetworksData()

        iCount += 1
        globalNextSyntaxPosition_ = iSyntaxPos
        ReDim Preserve InitializeNetshWLANShowData.Item(iCount)
        InitializeNetshWLANShowData.Item(iCount).DisplayName = "profiles"
        InitializeNetshWLANShowData.Item(iCount).FullName = "Displays a list of wireless profiles that are configured on the computer"
        InitializeNetshWLANShowData.Item(iCount).SyntaxPosition = iSyntaxPos
        InitializeNetshWLANShowData.Item(iCount).Switch = "profiles"
        InitializeNetshWLANShowData.Item(iCount).Index = iCount
        InitializeNetshWLANShowData.Item(iCount).ExecuteOnDBLClick = True
        ' profiles is the last entry here with a nested collection; settings and tracing that
        ' follow are leaves.
        InitializeNetshWLANShowData.Item(iCount).SubCommandsCollection = WLAN_Show_Profiles.InitializeNetshWLANShowProfilesData()

        iCount += 1
        globalNextSyntaxPosition_ = iSyntaxPos
        ReDim Preserve InitializeNetshWLANShowData.Item(iCount)
        InitializeNetshWLANShowData.Item(iCount).DisplayName = "settings"
        InitializeNetshWLANShowData.Item(iCount).FullName = "current global settings of the wireless LAN"
        InitializeNetshWLANShowData.Item(iCount).SyntaxPosition = iSyntaxPos
        InitializeNetshWLANShowData.Item(iCount).Switch = "settings"
        InitializeNetshWLANShowData.Item(iCount).Index = iCount
        InitializeNetshWLANShowData.Item(iCount).ExecuteOnDBLClick = True

        iCount += 1
        globalNextSyntaxPosition_ = iSyntaxPos
        ReDim Preserve InitializeNetshWLANShowData.Item(iCount)
        InitializeNetshWLANShowData.Item(iCount).DisplayName = "tracing"
        InitializeNetshWLANShowData.Item(iCount).FullName = "whether wireless tracing is enabled or disabled"
        InitializeNetshWLANShowData.Item(iCount).SyntaxPosition = iSyntaxPos
        InitializeNetshWLANShowData.Item(iCount).Switch = "tracing"
        InitializeNetshWLANShowData.Item(iCount).Index = iCount
        InitializeNetshWLANShowData.Item(iCount).ExecuteOnDBLClick = True

        iCount += 1
        globalNextSyntaxPosition_ = iSyntaxPos
        ReDim Preserve InitializeNetshWLANShowData.Item(iCount)
        ' Help is the last entry here, so its Index is 11; like the top-level help, it uses ? as
        ' its switch and has no FullName.
        InitializeNetshWLANShowData.Item(iCount).DisplayName = "Help"
        InitializeNetshWLANShowData.Item(iCount).SyntaxPosition = iSyntaxPos
        InitializeNetshWLANShowData.Item(iCount).Switch = "?"
        InitializeNetshWLANShowData.Item(iCount).Index = iCount
        InitializeNetshWLANShowData.Item(iCount).ExecuteOnDBLClick = True

        ' iCount ends at 11 after twelve entries, so Count becomes 12; this line must stay after
        ' the last block, or Count will leave out entries appended later.
        InitializeNetshWLANShowData.Count = iCount + 1
    End Function
End Module
