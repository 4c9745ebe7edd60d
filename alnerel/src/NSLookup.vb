' Builds the top-level menu for the nslookup tool as a fixed twelve-slot MyCommandItemCollection
' and returns it to the caller. Slot 0 is the command root, carrying the "Nslookup" switch at
' syntax position 1. Slots 1 to 11 are the interactive subcommands at syntax position 2.
' Subcommands that take further input get their own collection from a matching NSLookup_*
' initializer, so the whole tree is built during this one call. Slots flagged IsLeaf get no such
' collection.
Option Strict On
Option Explicit On

Module NSLookup
    Public Function InitializeNSLookupData() As MyCommandItemCollection
        ' The function name doubles as the result variable: its Item array and the other fields
        ' are filled in place and returned at the end. The array spans slots 0 to 11, and each
        ' slot's Index is set to its own slot number. A new entry therefore needs a larger bound,
        ' a matching Count and its own Index.
        InitializeNSLookupData.Item = New MyCommandItem(11) {}
        ' Count is set by hand, not derived from the array, so it must equal the array length: 12
        ' for bounds 0 to 11.
        InitializeNSLookupData.Count = 12
        ' Set True here, whereas the PathPing and PortQuery option lists set it False.
        InitializeNSLookupData.ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside the valid slot range 0 to 11, so the menu starts with no entry selected.
        InitializeNSLookupData.CurrentlySelectedItemIndex = -1

        'OPTIONS or MODES

        Dim aMyCommandItem As MyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 0
        aMyCommandItem.DisplayName = "Quick lookup"
        aMyCommandItem.Switch = "Nslookup"
        aMyCommandItem.IsCommandRoot = True
        ' Position 1 puts the root switch ahead of every subcommand, since all the others use
        ' position 2.
        aMyCommandItem.SyntaxPosition = 1

        ' The quick-lookup branch is built here by NSLookup_QuickLookUp, so its whole subtree
        ' already exists when this function returns.
        aMyCommandItem.SubCommandsCollection = NSLookup_QuickLookUp.InitializeNSLookupQuickLookUpData

        InitializeNSLookupData.Item(aMyCommandItem.Index) = aMyCommandItem

        ' Slot 1 carries the same "Nslookup" switch as the root, but at position 2. As a leaf
        ' flagged ExecuteOnDBLClick, it has no sub-collection of its own.
        InitializeNSLookupData.Item(1).DisplayName = ">Launch>"
        InitializeNSLookupData.Item(1).FullName = "Enter NsLookup Interactive mode"
        InitializeNSLookupData.Item(1).SyntaxPosition = 2
        InitializeNSLookupData.Item(1).Switch = "Nslookup"
        InitializeNSLookupData.Item(1).Index = 1
        InitializeNSLookupData.Item(1).ExecuteOnDBLClick = True
        InitializeNSLookupData.Item(1).IsLeaf = True

        ' Unlike its siblings, the Name entry gets no Switch, though SwitchIsCaseSensitive is
        ' still set. Its input comes entirely from the NSLookup_LookupName collection.
        InitializeNSLookupData.Item(2).DisplayName = "Name"
        InitializeNSLookupData.Item(2).FullName = "print info about a host/domain using default or specified server"
        InitializeNSLookupData.Item(2).SyntaxPosition = 2
        InitializeNSLookupData.Item(2).Index = 2
        InitializeNSLookupData.Item(2).SwitchIsCaseSensitive = True
        InitializeNSLookupData.Item(2).SubCommandsCollection = NSLookup_LookupName.InitializeNSLookupLookupNameData()

        ' Finger is the only entry that both runs on double-click and has a sub-collection. The
        ' other double-click entries (1, 8, 10 and 11) are all leaves.
        InitializeNSLookupData.Item(3).DisplayName = "Finger"
        InitializeNSLookupData.Item(3).FullName = "finger a name at the current default host"
        ' SwitchIsCaseSensitive is set on slots 2 to 9 and 11. It is not set on slots 0, 1 and 10.
        InitializeNSLookupData.Item(3).Switch = "finger"
        InitializeNSLookupData.Item(3).SyntaxPosition = 2
        InitializeNSLookupData.Item(3).Index = 3
        InitializeNSLookupData.Item(3).ExecuteOnDBLClick = True
        InitializeNSLookupData.Item(3).SwitchIsCaseSensitive = True
        InitializeNSLookupData.Item(3).SubCommandsCollection = NSLookup_Finger.InitializeNSLookupFingerData()

        InitializeNSLookupData.Item(4).DisplayName = "List addresses"
        InitializeNSLookupData.Item(4).FullName = "list addresses in domain"
        InitializeNSLookupData.Item(4).Switch = "ls"
        InitializeNSLookupData.Item(4).SyntaxPosition = 2
        InitializeNSLookupData.Item(4).Index = 4
        InitializeNSLookupData.Item(4).SwitchIsCaseSensitive = True
        InitializeNSLookupData.Item(4).SubCommandsCollection = NSLookup_ListAddresses.InitializeNSLookupListAddressesData()

        InitializeNSLookupData.Item(5).DisplayName = "L server"
        InitializeNSLookupData.Item(5).FullName = "set the default server name to initial server"
        InitializeNSLookupData.Item(5).Switch = "lserver"
        InitializeNSLookupData.Item(5).SyntaxPosition = 2
        InitializeNSLookupData.Item(5).Index = 5
        InitializeNSLookupData.Item(5).SwitchIsCaseSensitive = True
        InitializeNSLookupData.Item(5).SubCommandsCollection = NSLookup_LServer.InitializeNSLookupLServerData()

        InitializeNSLookupData.Item(6).DisplayName = "Server"
        InitializeNSLookupData.Item(6).FullName = "set the default server name to the current default server"
        InitializeNSLookupData.Item(6).Switch = "server"
        InitializeNSLookupData.Item(6).SyntaxPosition = 2
        InitializeNSLookupData.Item(6).Index = 6
        InitializeNSLookupData.Item(6).SwitchIsCaseSensitive = True
        InitializeNSLookupData.Item(6).SubCommandsCollection = NSLookup_Server.InitializeNSLookupServerData()

        InitializeNSLookupData.Item(7).DisplayName = "Set"
        InitializeNSLookupData.Item(7).FullName = "set an option"
        InitializeNSLookupData.Item(7).Switch = "set"
        InitializeNSLookupData.Item(7).SyntaxPosition = 2
        InitializeNSLookupData.Item(7).Index = 7
        InitializeNSLookupData.Item(7).SwitchIsCaseSensitive = True
        InitializeNSLookupData.Item(7).SubCommandsCollection = NSLookup_Set.InitializeNSLookupSetData()

        InitializeNSLookupData.Item(8).DisplayName = "Root"
        InitializeNSLookupData.Item(8).FullName = "set current default server to the root"
        InitializeNSLookupData.Item(8).Switch = "root"
        InitializeNSLookupData.Item(8).SyntaxPosition = 2
        InitializeNSLookupData.Item(8).Index = 8
        InitializeNSLookupData.Item(8).ExecuteOnDBLClick = True
        InitializeNSLookupData.Item(8).IsLeaf = True
        InitializeNSLookupData.Item(8).SwitchIsCaseSensitive = True

        InitializeNSLookupData.Item(9).DisplayName = "View"
        InitializeNSLookupData.Item(9).FullName = "sort a 'list addresses' (ls) output file and view it with program"
        InitializeNSLookupData.Item(9).Switch = "view"
        InitializeNSLookupData.Item(9).SyntaxPosition = 2
        InitializeNSLookupData.Item(9).Index = 9
        InitializeNSLookupData.Item(9).SwitchIsCaseSensitive = True
        InitializeNSLookupData.Item(9).SubCommandsCollection = NSLookup_View.InitializeNSLookupViewData()

        ' Help is the only entry from slot 1 onward without a FullName.
        InitializeNSLookupData.Item(10).DisplayName = "Help"
        InitializeNSLookupData.Item(10).Switch = "?"
        InitializeNSLookupData.Item(10).SyntaxPosition = 2
        InitializeNSLookupData.Item(10).Index = 10
        InitializeNSLookupData.Item(10).ExecuteOnDBLClick = True
        InitializeNSLookupData.Item(10).IsLeaf = True

        InitializeNSLookupData.Item(11).DisplayName = "<Exit<"
        InitializeNSLookupData.Item(11).FullName = "exit NSLookup"
        InitializeNSLookupData.Item(11).Switch = "exit"
        InitializeNSLookupData.Item(11).SyntaxPosition = 2
        InitializeNSLookupData.Item(11).Index = 11
        InitializeNSLookupData.Item(11).ExecuteOnDBLClick = True
        InitializeNSLookupData.Item(11).IsLeaf = True
        InitializeNSLookupData.Item(11).SwitchIsCaseSensitive = True


        ' Fields not assigned above keep their type defaults in the returned collection.
        Return InitializeNSLookupData
    End Function
End Module
