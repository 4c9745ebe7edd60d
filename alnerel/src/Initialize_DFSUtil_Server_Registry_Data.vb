Option Strict Off
Option Explicit On
Module Initialize_DFSUtil_Server_Registry_Data
    ''' <summary>
    ''' Lists the server registry keys that can be handled, each with its own subtree of choices,
    ''' followed by Help.
    ''' </summary>
    Public Function InitializeDFSUtilServerRegistryData() As MyCommandItemCollection
        'a collection is used
        'to represent the options appearing to the right of the filename in the selected command
        Dim Co As New MyCommandItemCollection
        Co.ExtractDataOfSelectedItemOnly = True
        Co.CurrentlySelectedItemIndex = -1
        Dim i As Integer

        i = -1

        'Get the Syntax position for the item
        'The syntax Position is used to order the options in the commandline
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1


        ' Every entry in this list, Help included, gets the same syntax position, which is the
        ' counter as raised above. Each subtree is built while the counter is raised, so its
        ' entries sit one position deeper.
        i = i + 1
        'Initialize the array so as to accomodate one item
        ReDim Preserve Co.Item(i)

        Co.Item(i).DisplayName = "DFS DNS Config"
        Co.Item(i).Description = "Set/Reset/View DfsDnsConfig key in server registry"
        Co.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        Co.Item(i).Switch = "dfsdnsconfig"
        Co.Item(i).Index = i
        'Get subcommands
        Co.Item(i).SubCommandsCollection = InitializeDFSUtilServerRegistryDFSDNSConfigData()

        i = i + 1
        'Initialize the array so as to accomodate one item
        ReDim Preserve Co.Item(i)

        ' Unlike most keys here, the description offers only Set and View, with no reset.
        Co.Item(i).DisplayName = "LDAP Timeout"
        Co.Item(i).Description = "Set/View LdapTimeoutValueInSeconds key in the registry"
        Co.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        Co.Item(i).Switch = "ldaptimeoutvalue"
        Co.Item(i).Index = i
        'Get subcommands
        Co.Item(i).SubCommandsCollection = InitializeDFSUtilServerRegistryLDAPTimeoutData()

        i = i + 1
        'Initialize the array so as to accomodate one item
        ReDim Preserve Co.Item(i)

        ' This key's description also offers only Set and View.
        Co.Item(i).DisplayName = "Sync Interval"
        Co.Item(i).Description = "Set/View SyncIntervalinSeconds key in server registry"
        Co.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        Co.Item(i).Switch = "syncinterval"
        Co.Item(i).Index = i
        'Get subcommands
        Co.Item(i).SubCommandsCollection = InitializeDFSUtilServerRegistrySyncIntervalData()

        'Site costed referrals sub command

        i = i + 1
        'Initialize the array so as to accomodate one item
        ReDim Preserve Co.Item(i)

        ' Only this entry sets FullName alongside a shorter DisplayName.
        Co.Item(i).DisplayName = "SC Referrals"
        Co.Item(i).FullName = "Site Costed Referrals"
        Co.Item(i).Description = "Set/Reset/View SiteCostedReferrals key in the registry"
        Co.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        Co.Item(i).Switch = "sitecostedreferrals"
        Co.Item(i).Index = i
        'Get subcommands
        Co.Item(i).SubCommandsCollection = InitializeDFSUtilServerRegistrySiteCostedReferralsData()

        'InsiteReferrals Sub Command

        i = i + 1
        'Initialize the array so as to accomodate one item
        ReDim Preserve Co.Item(i)

        Co.Item(i).DisplayName = "Insite Referrals"
        Co.Item(i).Description = "Set/Reset/View InsiteReferrals key in server registry"
        Co.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        Co.Item(i).Switch = "insitereferrals"
        Co.Item(i).Index = i
        'Get subcommands
        Co.Item(i).SubCommandsCollection = InitializeDFSUtilServerRegistryInsiteReferralsData()

        'PreferLogonDC
        i = i + 1
        'Initialize the array so as to accomodate one item
        ReDim Preserve Co.Item(i)

        Co.Item(i).DisplayName = "Pref Logon DC"
        Co.Item(i).Description = "Set/Reset/View PreferLogonDC key in server registry"
        Co.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        Co.Item(i).Switch = "preferlogondc"
        Co.Item(i).Index = i
        'Get subcommands
        Co.Item(i).SubCommandsCollection = InitializeDFSUtilServerRegistryPreferLogonDCData()


        'Help item

        'increase i by one
        i = i + 1
        'Initialize the array so as to accomodate one item
        ReDim Preserve Co.Item(i)
        ' Help takes the same position as the key choices instead of a later one.
        Co.Item(i).DisplayName = "Help"
        Co.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        Co.Item(i).Switch = "/?"
        Co.Item(i).ExecuteOnDBLClick = True
        Co.Item(i).Index = i
        'Initialize the count to the number of items
        Co.Count = i + 1

        ' Restores the counter raised on entry, so siblings built afterwards by the caller see the
        ' same depth. Every raise must be matched by exactly one lowering.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ - 1

        'Return the completed item
        InitializeDFSUtilServerRegistryData = Co
    End Function

End Module
