' Builds the top-level command menu of 26 entries, each pairing a display name and description
' with a command-line switch and a nested sub-command collection made by a separate builder; only
' Help lacks a nested collection and only DS and secure channel lack a switch. Calling
' InitializeNLTestData calls every child builder in turn, so the whole tree is built at once, in
' the order the entries appear. All entries share syntax position 3. ExtractDataOfSelectedItemOnly
' is True here, whereas the leaf argument lists set it False.
Imports System.Collections.Generic
Imports System.Text

Module NLTest
    ''' <summary>
    ''' The implicit function-result variable serves as the collection being filled, so every
    ''' assignment below writes straight into the value returned.
    ''' </summary>
    Function InitializeNLTestData() As MyCommandItemCollection
        InitializeNLTestData.ExtractDataOfSelectedItemOnly = True
        ' -1 lies below the first Index of 0, so no entry starts out as the current one.
        InitializeNLTestData.CurrentlySelectedItemIndex = -1
        Dim i As Integer = -1
        ' SyntaxPosition is fixed at 3 and never incremented in this function, so every entry gets
        ' the same position, unlike the leaf builders, where it advances per item.
        Dim SyntaxPosition As Integer = 3

        ' Each block follows the same pattern: bump i, grow Item by one, then fill fields on the
        ' new slot. Index is copied from i, so inserting a block shifts the Index of every later
        ' entry by one.
        i = i + 1
        ' ReDim Preserve reallocates the array and copies the existing entries on every call, so
        ' earlier entries survive each growth step.
        ReDim Preserve InitializeNLTestData.Item(i)
        ' Fields are set directly on the array slot rather than through InitializeMyCommandItem,
        ' so any defaults that function supplies are not applied to top-level entries.
        InitializeNLTestData.Item(i).DisplayName = "BDC query"
        InitializeNLTestData.Item(i).FullName = "Query replication status of backup domain controllers"
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Switch = "/bdc_query"
        InitializeNLTestData.Item(i).Index = i
        ' The child collection is built right here, during this call, and not when the entry is
        ' later chosen.
        InitializeNLTestData.Item(i).SubCommandsCollection = InitializeNLTestBDC_QeryData()

        i = i + 1
        ReDim Preserve InitializeNLTestData.Item(i)
        InitializeNLTestData.Item(i).DisplayName = "Client digest"
        InitializeNLTestData.Item(i).FullName = "Get client digest"
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Switch = "/cdigest"
        InitializeNLTestData.Item(i).Index = i
        InitializeNLTestData.Item(i).SubCommandsCollection = InitializeNLTestCDigestData()

        i = i + 1
        ReDim Preserve InitializeNLTestData.Item(i)
        InitializeNLTestData.Item(i).DisplayName = "DB flag"
        InitializeNLTestData.Item(i).FullName = "debug flag"
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Switch = "/dbflag"
        InitializeNLTestData.Item(i).Index = i
        InitializeNLTestData.Item(i).SubCommandsCollection = InitializeNLTestDBFlagData()

        i = i + 1
        ReDim Preserve InitializeNLTestData.Item(i)
        InitializeNLTestData.Item(i).DisplayName = "DC list"
        InitializeNLTestData.Item(i).FullName = "Get list of Domain Controllers"
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Switch = "/dclist"
        InitializeNLTestData.Item(i).Index = i
        InitializeNLTestData.Item(i).SubCommandsCollection = InitializeNLTestDCListData()


        i = i + 1
        ReDim Preserve InitializeNLTestData.Item(i)
        InitializeNLTestData.Item(i).DisplayName = "DC name"
        InitializeNLTestData.Item(i).FullName = "Get the Primary Domain Controller name"
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Switch = "/dcname"
        InitializeNLTestData.Item(i).Index = i
        InitializeNLTestData.Item(i).SubCommandsCollection = InitializeNLTestDCNameData()


        i = i + 1
        ReDim Preserve InitializeNLTestData.Item(i)
        InitializeNLTestData.Item(i).DisplayName = "DNS get DC"
        InitializeNLTestData.Item(i).FullName = "Call DsGetDcOpen / Next / Close"
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Switch = "/dnsgetdc"
        InitializeNLTestData.Item(i).Index = i
        InitializeNLTestData.Item(i).SubCommandsCollection = InitializeNLTestDNSGetDCData()

        i = i + 1
        ReDim Preserve InitializeNLTestData.Item(i)
        InitializeNLTestData.Item(i).DisplayName = "Domain trusts"
        InitializeNLTestData.Item(i).FullName = "Query domain trusts"
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Switch = "/domain_trusts"
        InitializeNLTestData.Item(i).Index = i
        InitializeNLTestData.Item(i).SubCommandsCollection = InitializeNLTestDomain_TrustsData()

        ' This entry and "secure channel" set no Switch, so they contribute only their nested
        ' collection and no argument of their own.
        i = i + 1
        ReDim Preserve InitializeNLTestData.Item(i)
        InitializeNLTestData.Item(i).DisplayName = "DS"
        InitializeNLTestData.Item(i).FullName = "directory service context commands"
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Index = i
        InitializeNLTestData.Item(i).SubCommandsCollection = InitializeNLTestDSData()

        i = i + 1
        ReDim Preserve InitializeNLTestData.Item(i)
        InitializeNLTestData.Item(i).DisplayName = "Find user"
        InitializeNLTestData.Item(i).FullName = "See which trusted domain will log on a user"
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Switch = "/finduser"
        InitializeNLTestData.Item(i).Index = i
        InitializeNLTestData.Item(i).SubCommandsCollection = InitializeNLTestFindUserData()

        ' Help is the only entry with no FullName and no SubCommandsCollection; it relies on
        ' ExecuteOnDBLClick instead.
        i = i + 1
        ReDim Preserve InitializeNLTestData.Item(i)
        InitializeNLTestData.Item(i).DisplayName = "Help"
        ' Help still gets position 3 and an Index like the others, so it takes slot 9 in the list.
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Switch = "/?"
        InitializeNLTestData.Item(i).Index = i
        InitializeNLTestData.Item(i).ExecuteOnDBLClick = True

        i = i + 1
        ReDim Preserve InitializeNLTestData.Item(i)
        InitializeNLTestData.Item(i).DisplayName = "List deltas"
        InitializeNLTestData.Item(i).FullName = "display the content of given change log file"
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Switch = "/list_deltas"
        InitializeNLTestData.Item(i).Index = i
        InitializeNLTestData.Item(i).SubCommandsCollection = InitializeNLTestList_DeltasData()

        i = i + 1
        ReDim Preserve InitializeNLTestData.Item(i)
        InitializeNLTestData.Item(i).DisplayName = "Logon query"
        InitializeNLTestData.Item(i).FullName = "Query number of cumulative logon attempts"
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Switch = "/logon_query"
        InitializeNLTestData.Item(i).Index = i
        ' ExecuteOnDBLClick is set on nine entries: Help and the eight entries that reuse the
        ' DSGetSite or Query child builders.
        InitializeNLTestData.Item(i).ExecuteOnDBLClick = True
        ' Logon query, Parent domain, Shutdown abort and Transport notify all take their children
        ' from InitializeNLTestDSGetSiteData, so changing that builder changes all four menus.
        InitializeNLTestData.Item(i).SubCommandsCollection = InitializeNLTestDSGetSiteData()

        i = i + 1
        ReDim Preserve InitializeNLTestData.Item(i)
        InitializeNLTestData.Item(i).DisplayName = "Parent domain"
        InitializeNLTestData.Item(i).FullName = "Get the name of the parent domain of this machine"
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Switch = "/parentdomain"
        InitializeNLTestData.Item(i).Index = i
        InitializeNLTestData.Item(i).ExecuteOnDBLClick = True
        ' Parent domain and Logon query share both the flag and the child builder, so they differ
        ' only in label, description and switch.
        InitializeNLTestData.Item(i).SubCommandsCollection = InitializeNLTestDSGetSiteData()

        i = i + 1
        ReDim Preserve InitializeNLTestData.Item(i)
        InitializeNLTestData.Item(i).DisplayName = "PDC repl"
        InitializeNLTestData.Item(i).FullName = "Force UAS change message from a Server"
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Switch = "/pdc_repl"
        InitializeNLTestData.Item(i).Index = i
        InitializeNLTestData.Item(i).ExecuteOnDBLClick = True
        ' PDC repl, Query, Partial Sync and full Sync all reuse InitializeNLTestQueryData for
        ' their children.
        InitializeNLTestData.Item(i).SubCommandsCollection = InitializeNLTestQueryData()

        i = i + 1
        ReDim Preserve InitializeNLTestData.Item(i)
        InitializeNLTestData.Item(i).DisplayName = "Query"
        InitializeNLTestData.Item(i).FullName = "Query Server netlogon service"
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Switch = "/query"
        InitializeNLTestData.Item(i).Index = i
        InitializeNLTestData.Item(i).ExecuteOnDBLClick = True
        InitializeNLTestData.Item(i).SubCommandsCollection = InitializeNLTestQueryData()

        i = i + 1
        ReDim Preserve InitializeNLTestData.Item(i)
        ' Entries are placed roughly in switch order, so "Partial Sync" (/repl) follows "Query"
        ' (/query), and "full Sync" (/sync) follows "Sim sync".
        InitializeNLTestData.Item(i).DisplayName = "Partial Sync"
        InitializeNLTestData.Item(i).FullName = "Force partial sync on backup domain controller"
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Switch = "/repl"
        InitializeNLTestData.Item(i).Index = i
        InitializeNLTestData.Item(i).ExecuteOnDBLClick = True
        InitializeNLTestData.Item(i).SubCommandsCollection = InitializeNLTestQueryData()

        i = i + 1
        ReDim Preserve InitializeNLTestData.Item(i)
        InitializeNLTestData.Item(i).DisplayName = "secure channel"
        InitializeNLTestData.Item(i).FullName = "secure channel context"
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Index = i
        InitializeNLTestData.Item(i).SubCommandsCollection = InitializeNLTestSCData()

        i = i + 1
        ReDim Preserve InitializeNLTestData.Item(i)
        InitializeNLTestData.Item(i).DisplayName = "Server digest"
        InitializeNLTestData.Item(i).FullName = "Get server digest"
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Switch = "/sdigest"
        InitializeNLTestData.Item(i).Index = i
        InitializeNLTestData.Item(i).SubCommandsCollection = InitializeNLTestSDigestData()

        i = i + 1
        ReDim Preserve InitializeNLTestData.Item(i)
        InitializeNLTestData.Item(i).DisplayName = "Shutdown"
        InitializeNLTestData.Item(i).FullName = "Shutdown a server"
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Switch = "/shutdown"
        InitializeNLTestData.Item(i).Index = i
        ' Shutdown has its own child builder, while Shutdown abort below reuses the shared
        ' InitializeNLTestDSGetSiteData one.
        InitializeNLTestData.Item(i).SubCommandsCollection = InitializeNLTestShutdownData()

        i = i + 1
        ReDim Preserve InitializeNLTestData.Item(i)
        InitializeNLTestData.Item(i).DisplayName = "Shutdown abort"
        InitializeNLTestData.Item(i).FullName = "abort server Shutdown"
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Switch = "/shutdown_abort"
        InitializeNLTestData.Item(i).Index = i
        InitializeNLTestData.Item(i).ExecuteOnDBLClick = True
        InitializeNLTestData.Item(i).SubCommandsCollection = InitializeNLTestDSGetSiteData()

        i = i + 1
        ReDim Preserve InitializeNLTestData.Item(i)
        InitializeNLTestData.Item(i).DisplayName = "Sim sync"
        InitializeNLTestData.Item(i).FullName = "Simulate full synchronization replication"
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Switch = "/sim_sync"
        InitializeNLTestData.Item(i).Index = i
        InitializeNLTestData.Item(i).SubCommandsCollection = InitializeNLTestSim_SyncData()

        i = i + 1
        ReDim Preserve InitializeNLTestData.Item(i)
        InitializeNLTestData.Item(i).DisplayName = "full Sync"
        InitializeNLTestData.Item(i).FullName = "Force full sync on backup domain controller"
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Switch = "/sync"
        InitializeNLTestData.Item(i).Index = i
        InitializeNLTestData.Item(i).ExecuteOnDBLClick = True
        ' full Sync mirrors Partial Sync apart from its switch, /sync versus /repl, and its
        ' labels.
        InitializeNLTestData.Item(i).SubCommandsCollection = InitializeNLTestQueryData()

        i = i + 1
        ReDim Preserve InitializeNLTestData.Item(i)
        InitializeNLTestData.Item(i).DisplayName = "Time"
        InitializeNLTestData.Item(i).FullName = "Convert NT GMT time to ASCII"
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Switch = "/time"
        InitializeNLTestData.Item(i).Index = i
        InitializeNLTestData.Item(i).SubCommandsCollection = InitializeNLTestTimeData()

        i = i + 1
        ReDim Preserve InitializeNLTestData.Item(i)
        InitializeNLTestData.Item(i).DisplayName = "Transport notify"
        InitializeNLTestData.Item(i).FullName = "Notify netlogon of new transport"
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Switch = "/transport_notify"
        InitializeNLTestData.Item(i).Index = i
        InitializeNLTestData.Item(i).ExecuteOnDBLClick = True
        InitializeNLTestData.Item(i).SubCommandsCollection = InitializeNLTestDSGetSiteData()

        ' User and Who will each get their own child builder and, like the other entries with a
        ' builder of their own, no ExecuteOnDBLClick flag.
        i = i + 1
        ReDim Preserve InitializeNLTestData.Item(i)
        InitializeNLTestData.Item(i).DisplayName = "User"
        InitializeNLTestData.Item(i).FullName = "Query User info"
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Switch = "/user"
        InitializeNLTestData.Item(i).Index = i
        InitializeNLTestData.Item(i).SubCommandsCollection = InitializeNLTestUserData()

        i = i + 1
        ReDim Preserve InitializeNLTestData.Item(i)
        InitializeNLTestData.Item(i).DisplayName = "Who will"
        InitializeNLTestData.Item(i).FullName = "See if a Domain will log on a User"
        InitializeNLTestData.Item(i).SyntaxPosition = SyntaxPosition
        InitializeNLTestData.Item(i).Switch = "/whowill"
        InitializeNLTestData.Item(i).Index = i
        InitializeNLTestData.Item(i).SubCommandsCollection = InitializeNLTestWhoWillData()

        ' Count comes from i, so it stays correct as long as every block increments i once; with
        ' 26 entries, i ends at 25 and Count is 26.
        InitializeNLTestData.Count = i + 1
    End Function

End Module
