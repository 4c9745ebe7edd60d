''' <summary>
''' Builds the option lists that the program shows for a tree of netsh DHCP commands, using two
''' patterns. The builders without a parameter create a new MyCommandItemCollection, append items
''' one by one with ReDim Preserve and running counters, set Count and return it. The builders that
''' take parentIndeX_ write straight into the global NetCommandsVirtualListviewTrEE_ at fixed child
''' indices under that entry's child 2, and return an empty collection, so their result is the tree
''' itself. InitializeNetshDHCPDHCPData sizes the four-node level and labels each node before
''' calling that node's initializer. Order matters: every array along an index path must be sized
''' before a deeper builder writes into it.
''' </summary>
Module DHCP_DHCP_Add_SecurityGroups
    Public Function InitializeNetshDHCPDHCPAddSecurityGroupsData() As MyCommandItemCollection

        ' The result reaches the caller only through the return value; the shared tree is not
        ' touched here.
        Dim CurrentCollection As New MyCommandItemCollection

        ' reset
        CurrentCollection.ExtractDataOfSelectedItemOnly = False
        ' None of the items built below get a sub-collection, so this collection is the last level
        ' of its branch.
        CurrentCollection.IsEndOfBranch = True
        ' -1 lies outside the 0-based item range, so no item index starts out selected.
        CurrentCollection.CurrentlySelectedItemIndex = -1

        'Declaration
        Dim Item As New MyCommandItem
        ' ItemCounter holds the index of the last slot filled; starting at -1 makes the first
        ' increment give index 0.
        Dim ItemCounter As Integer = -1
        ' Syntax positions are incremented before use, so starting at 5 places Server at 6 and
        ' Help at 7.
        Dim ItemSnytaxCounter As Integer = 5

        ' Server
        Item = InitializeMyCommandItem()
        ItemCounter += 1
        ItemSnytaxCounter += 1
        Item.Index = ItemCounter
        Item.DisplayName = "Server"
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        Item.SyntaxPosition = ItemSnytaxCounter
        ' ReDim Preserve grows the array to ItemCounter + 1 slots and keeps earlier entries: one
        ' slot now, two after the Help step.
        ReDim Preserve CurrentCollection.Item(ItemCounter)
        CurrentCollection.Item(ItemCounter) = Item

        ' Help item
        Dim HelpItem As New MyCommandItem
        ItemCounter += 1
        ItemSnytaxCounter += 1
        HelpItem.Index = ItemCounter
        HelpItem.DisplayName = "Help"
        ' The returned-collection builders use "?" as the help switch, while the builders that
        ' write into the tree use "/?".
        HelpItem.Switch = "?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = ItemSnytaxCounter
        ReDim Preserve CurrentCollection.Item(ItemCounter)
        ' ItemCounter is now 1, so the Count set next is 2, which matches the two filled slots.
        CurrentCollection.Item(ItemCounter) = HelpItem


        'Add
        CurrentCollection.Count = ItemCounter + 1

        'Export data
        Return CurrentCollection

    End Function
End Module ' DHCP_DHCP_Add_SecurityGroups

Module DHCP_DHCP_Add_Server

#Region "InitializeNetshDHCPDHCPAddServerData"
    ''' <summary>
    ''' Fills the option list of the node reached by the index path parentIndeX_, 2, 0, 0 in the
    ''' global tree; every node along that path must already exist. Only parentIndeX_ varies, and
    ''' the lower levels are fixed indices.
    ''' </summary>
    Public Function InitializeNetshDHCPDHCPAddServerData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' reset
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 3
        ' False on this leaf list, while the level listing Add, Delete, Server and Show has this
        ' flag set True on Add's collection.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "Netsh DHCP Add Server"
        ' ReDim without Preserve replaces the array with three fresh slots (0 to 2) to match Count
        ' = 3 and drops what an earlier run stored, so a second call rebuilds the list rather than
        ' appending to it.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2)

        'Declaration
        Dim ReturnCollection As New MyCommandItemCollection
        ' One statement creates both items with New; ReturnCollection stays empty and is what gets
        ' returned.
        Dim Item, HelpItem As New MyCommandItem

        ' Server DNS
        Item.Index = 0
        Item.DisplayName = "Server DNS"
        Item.InputControlType = InputControlTypeEnum.TextBox
        ' Server DNS is the only required option in this list; Server IP is left optional.
        Item.IsRequired = True
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Numbering runs 6, 7 and 8 across the three options of this list.
        Item.SyntaxPosition = 6
        ' Each item is written straight into a fixed slot, so the slot number and Item.Index must
        ' agree; both are 0 here.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0) = Item

        ' Server IP
        Item = New MyCommandItem
        Item.Index = 1
        Item.DisplayName = "Server IP"
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = 7
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1) = Item

        ' Help item
        HelpItem.Index = 2
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "/?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.IsHelpItem = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.SyntaxPosition = 8
        ' Slot 2 is the last slot the ReDim above created; a fourth option would need the ReDim
        ' bound and Count raised together.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2) = HelpItem

        'Export data
        Return ReturnCollection

    End Function
#End Region

End Module ' DHCP_DHCP_Add_Server

Module DHCP_DHCP_Declarations
    ''' <summary>
    ''' Builds the level under child 2 of the chosen top-level entry: four command nodes, each
    ''' labelled and positioned here and then passed to its own initializer, which fills that node's
    ''' sub-collection in the same tree.
    ''' </summary>
    Public Function InitializeNetshDHCPDHCPData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection


        ' Creates four slots (0 to 3) without Preserve, discarding any earlier children; this must
        ' run before any write to Item(0) to Item(3) below.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3)


        ' Must stay equal to the slot count created by the ReDim above: 4 for indices 0 to 3.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Count = 4
        ' For Add, the flag and selection reset on its child collection are set here, whereas
        ' Delete and Show set them inside their own initializers.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).DisplayName = "Add"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).Switch = "Add"
        ' All four nodes share syntax position 4 because they are alternatives that fill the same
        ' place in the command.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).Index = 0
        ' Called only after the node's fields are set, so the child initializer works beneath a
        ' node that is already labelled; the returned collection is ignored.
        InitializeNetshDHCPDHCPAddData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).DisplayName = "Delete"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).Switch = "Delete"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).Index = 1
        ' This callee resizes Delete's sub-collection to one slot and then fills the Server
        ' options beneath it.
        InitializeNetshDHCPDHCPDeleteData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).DisplayName = "Server"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).Switch = "Server"
        ' Server is the only node of the four that is marked NoExecute.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).NoExecute = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).Index = 2
        ' The Server node takes its option list directly, with no intermediate level such as
        ' Delete has.
        InitializeNetshDHCPDHCPServerData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).DisplayName = "Show"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).Switch = "Show"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).Index = 3
        ' Show's single child is set up as an end point and gets no deeper initializer.
        InitializeNetshDHCPDHCPShowData(parentIndeX_)

    End Function
End Module ' DHCP_DHCP_Declarations

Module DHCP_DHCP_Delete_Server

#Region "InitializeNetshDHCPDHCPDeleteServerData"
    ''' <summary>
    ''' Same structure as InitializeNetshDHCPDHCPAddServerData, but it writes under child 1 (Delete)
    ''' and then child 0 instead of child 0 and then child 0, with a different ParentName; the three
    ''' options and their numbering are identical.
    ''' </summary>
    Public Function InitializeNetshDHCPDHCPDeleteServerData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' reset
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "Netsh DHCP Delete Server"
        ' Three fresh slots (0 to 2) without Preserve, matching Count = 3; earlier contents are
        ' dropped, so repeated calls do not pile up items.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2)

        'Declaration
        Dim ReturnCollection As New MyCommandItemCollection
        ' ReturnCollection is never filled; the options live only in the tree slots written below.
        Dim Item, HelpItem As New MyCommandItem

        ' Server DNS
        Item.Index = 0
        Item.DisplayName = "Server DNS"
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.IsRequired = True
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Position 6 follows the Server node's position 5, which InitializeNetshDHCPDHCPDeleteData
        ' sets.
        Item.SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0) = Item

        ' Server IP
        Item = New MyCommandItem
        Item.Index = 1
        Item.DisplayName = "Server IP"
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = 7
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1) = Item

        ' Help item
        HelpItem.Index = 2
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "/?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.IsHelpItem = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.SyntaxPosition = 8
        ' Lands in slot 2, the last one the ReDim created; Count 3 covers slots 0 to 2.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2) = HelpItem

        'Export data
        Return ReturnCollection

    End Function
#End Region

End Module ' DHCP_DHCP_Delete_Server

Module DHCP_DHCP_Delete
    ''' <summary>
    ''' Sets up the single Server node under Delete and then calls
    ''' InitializeNetshDHCPDHCPDeleteServerData to fill that node's options; the callee indexes
    ''' Item(0) of the array created here, so the order cannot be swapped.
    ''' </summary>
    Public Function InitializeNetshDHCPDHCPDeleteData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' A bound of 0 gives exactly one slot, which matches Count = 1 below.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).DisplayName = "Server"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).Switch = "Server"
        ' Position 5 sits one past the Delete node's position 4, and its options continue at 6.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).Index = 0
        ' Runs last so that the node it descends into is already sized and labelled.
        InitializeNetshDHCPDHCPDeleteServerData(parentIndeX_)

    End Function
End Module ' DHCP_DHCP_Delete

Module DHCP_DHCP_Server
    ''' <summary>
    ''' Unlike Delete and Show, the Server node gets its options directly: one required text box
    ''' plus Help, two slots in all.
    ''' </summary>
    Public Function InitializeNetshDHCPDHCPServerData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection


        ' reset
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Count = 2
        ' False on this final option list, which is also marked as the end of its branch below.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.ParentName = "Netsh DHCP Server"
        ' A bound of 1 gives two slots (0 and 1), matching Count = 2 set above; without Preserve,
        ' earlier items are dropped.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1)

        'Declaration
        Dim ReturnCollection As New MyCommandItemCollection
        Dim Item, HelpItem As New MyCommandItem

        ' Server
        Item.Index = 0
        Item.DisplayName = "Server"
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.IsRequired = True
        Item.Flag4 = True
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Position 5 is one past the Server node's 4, and Help follows at 6.
        Item.SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0) = Item

        ' Help item
        HelpItem.Index = 1
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "/?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.IsHelpItem = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.SyntaxPosition = 6
        ' Help fills the last slot; adding an option means raising both the ReDim bound and Count.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1) = HelpItem

        'Export data
        Return ReturnCollection

    End Function
End Module ' DHCP_DHCP_Server

Module DHCP_DHCP_Show
    ''' <summary>
    ''' Show gets one Server node that is itself the end point: it is flagged as a leaf and runs on
    ''' double-click, and unlike Server under Delete, no deeper initializer is called.
    ''' </summary>
    Public Function InitializeNetshDHCPDHCPShowData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' One slot, matching Count = 1; the node is then filled field by field in place.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection.Count = 1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).DisplayName = "Server"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).Switch = "Server"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).Index = 0
        ' Double-click execution is set on the node itself here, while in the other lists only the
        ' Help items set it.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).IsLeaf = True

    End Function
End Module ' DHCP_DHCP_Show

Module DHCP_Server_Backup
    ''' <summary>
    ''' Same pattern as the security-groups builder, with three items: target server, Path and Help.
    ''' </summary>
    Public Function InitializeNetshDHCPServerBackupData() As MyCommandItemCollection

        Dim CurrentCollection As New MyCommandItemCollection

        ' reset
        CurrentCollection.ExtractDataOfSelectedItemOnly = False
        CurrentCollection.IsEndOfBranch = True
        CurrentCollection.CurrentlySelectedItemIndex = -1

        'Declaration
        Dim Item As New MyCommandItem
        Dim ItemCounter As Integer = -1
        ' Trace: target server raises the counter to 5 but takes a fixed position of 4, Path gets
        ' 6 and Help gets 7.
        Dim ItemSnytaxCounter As Integer = 4

        ' target server
        Item = InitializeMyCommandItem()
        ItemCounter += 1
        ItemSnytaxCounter += 1
        Item.Index = ItemCounter
        Item.DisplayName = "target server"
        ' Group 9 is shared with the target server items of the Initiate Auth and Initiate
        ' Reconcile builders.
        Item.SharedValuesGroupIndex = 9
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Fixed at 4 rather than taken from ItemSnytaxCounter, so the counter's value of 5 at this
        ' point goes unused.
        Item.SyntaxPosition = 4
        ReDim Preserve CurrentCollection.Item(ItemCounter)
        CurrentCollection.Item(ItemCounter) = Item

        ' Path
        Item = InitializeMyCommandItem()
        ItemCounter += 1
        ItemSnytaxCounter += 1
        Item.Index = ItemCounter
        Item.DisplayName = "Path"
        Item.InputControlType = InputControlTypeEnum.TextBox
        ' Path is entered as text but offers a folder browse dialog.
        Item.BrowseDialogType = BrowseDialogTypeStruct.Folder
        ' Path is the only required option in this collection.
        Item.IsRequired = True
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        Item.SyntaxPosition = ItemSnytaxCounter
        ReDim Preserve CurrentCollection.Item(ItemCounter)
        CurrentCollection.Item(ItemCounter) = Item

        ' Help item
        Dim HelpItem As New MyCommandItem
        ItemCounter += 1
        ItemSnytaxCounter += 1
        HelpItem.Index = ItemCounter
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = ItemSnytaxCounter
        ReDim Preserve CurrentCollection.Item(ItemCounter)
        ' ItemCounter is now 2, so Count becomes 3.
        CurrentCollection.Item(ItemCounter) = HelpItem


        'Add
        CurrentCollection.Count = ItemCounter + 1

        'Export data
        Return CurrentCollection

    End Function
End Module ' DHCP_Server_Backup

Module DHCP_Server_Initiate_Auth
    ''' <summary>
    ''' Builds a two-item collection: a target server text box and Help.
    ''' </summary>
    Public Function InitializeNetshDHCPServerInitiateAuthData() As MyCommandItemCollection
        Dim CurrentCollection As New MyCommandItemCollection
        ' reset
        CurrentCollection.ExtractDataOfSelectedItemOnly = False
        CurrentCollection.IsEndOfBranch = True
        CurrentCollection.CurrentlySelectedItemIndex = -1
        'Declaration
        Dim Item As New MyCommandItem
        Dim ItemCounter As Integer = -1
        ' Trace: target server takes fixed position 4 while the counter moves to 8 unused, and
        ' Help then gets 9.
        Dim ItemSnytaxCounter As Integer = 7
        ' target server
        Item = InitializeMyCommandItem()
        ItemCounter += 1
        ItemSnytaxCounter += 1
        Item.Index = ItemCounter
        Item.DisplayName = "target server"
        ' Same shared group 9 as the other target server items.
        Item.SharedValuesGroupIndex = 9
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = 4
        ReDim Preserve CurrentCollection.Item(ItemCounter)
        CurrentCollection.Item(ItemCounter) = Item
        ' Help item
        Dim HelpItem As New MyCommandItem
        ItemCounter += 1
        ItemSnytaxCounter += 1
        HelpItem.Index = ItemCounter
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = ItemSnytaxCounter
        ReDim Preserve CurrentCollection.Item(ItemCounter)
        ' ItemCounter is 1 here, so Count becomes 2.
        CurrentCollection.Item(ItemCounter) = HelpItem
        'Add
        CurrentCollection.Count = ItemCounter + 1
        'Export data
        Return CurrentCollection
    End Function
End Module ' DHCP_Server_Initiate_Auth

Module DHCP_Server_Initiate_Reconcile
    ''' <summary>
    ''' Builds target server, a Fix inconsistencies check box and Help, in the same append-and-count
    ''' pattern.
    ''' </summary>
    Public Function InitializeNetshDHCPServerInitiateReconcileData() As MyCommandItemCollection

        Dim CurrentCollection As New MyCommandItemCollection

        ' reset
        CurrentCollection.ExtractDataOfSelectedItemOnly = False
        CurrentCollection.IsEndOfBranch = True
        CurrentCollection.CurrentlySelectedItemIndex = -1

        'Declaration
        Dim Item As New MyCommandItem
        Dim ItemCounter As Integer = -1
        ' Trace: target server takes fixed position 4 while the counter moves to 7, Fix
        ' inconsistencies gets 8 and Help gets 9.
        Dim ItemSnytaxCounter As Integer = 6

        ' target server
        Item = InitializeMyCommandItem()
        ItemCounter += 1
        ItemSnytaxCounter += 1
        Item.Index = ItemCounter
        Item.DisplayName = "target server"
        ' Shares group 9 with the target server items of the backup and auth builders.
        Item.SharedValuesGroupIndex = 9
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = 4
        ReDim Preserve CurrentCollection.Item(ItemCounter)
        CurrentCollection.Item(ItemCounter) = Item

        ' Fix inconsistencies
        Item = InitializeMyCommandItem()
        ItemCounter += 1
        ItemSnytaxCounter += 1
        Item.Index = ItemCounter
        Item.DisplayName = "Fix inconsistencies"
        Item.Switch = "fix"
        ' A check box with switch "fix"; it has no AutoQuote because it carries no typed text.
        Item.InputControlType = InputControlTypeEnum.CheckBox
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = ItemSnytaxCounter
        ReDim Preserve CurrentCollection.Item(ItemCounter)
        CurrentCollection.Item(ItemCounter) = Item

        ' Help item
        Dim HelpItem As New MyCommandItem
        ItemCounter += 1
        ItemSnytaxCounter += 1
        HelpItem.Index = ItemCounter
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = ItemSnytaxCounter
        ReDim Preserve CurrentCollection.Item(ItemCounter)
        ' ItemCounter is 2 here, so Count becomes 3.
        CurrentCollection.Item(ItemCounter) = HelpItem

        'Add
        CurrentCollection.Count = ItemCounter + 1

        'Export data
        Return CurrentCollection

    End Function
End Module ' DHCP_Server_Initiate_Reconcile
