' Fills in the netsh dhcp server mscope branch of the global command tree
' NetCommandsVirtualListviewTrEE_. Most functions write a sub-collection in place at a fixed index
' path below the root entry chosen by parentIndeX_. The reconcile function instead builds a new
' collection and returns it, and the initiate level attaches that result to its own item. The
' Delete and Initiate levels hold switches that lead to deeper collections. Dump and the three Set
' levels are leaves whose items are the server, scope, value and help fields. In every leaf the
' server and multicast scope items carry the SVG_TARGET_SERVER and SVG_TARGET_MSCOPE shared-values
' groups.
#Region "Netsh DHCP Server MSCope Delete"
Module DHCP_Server_MScope_delete

    ''' <summary>
    ''' Writes the two delete switches into the collection at Item(parentIndeX_), then children 2,
    ''' 2, 6 and 1, and hands off to the exclude-range and IP-range initializers. Every ancestor
    ''' collection on that path must already hold enough items, or the indexing fails. The work is
    ''' done on the shared tree, and no value is assigned to the function result.
    ''' </summary>
    Function InitializeNetshDHCPServerMScopedeleteData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        'netsh dhcp server mscope delete excluderange [<IPAddress>] [<IPAddress>] 
        'netsh dhcp server mscope delete iprange [<IPAddress>] [<IPAddress>]

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item = New MyCommandItem(1) {}
        ' New MyCommandItem(1) {} has upper bound 1, so it has two slots, 0 and 1, which matches
        ' this Count of 2. Unlike the other levels here, the array is allocated before Count is
        ' set.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 2
        ' The initiate level also sets True here, while the leaf collections set False. This level
        ' holds two switches, excluderange and iprange, rather than fields.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1 'Initialized to minus 1 to allow processing of extracted data to start at index 0 
        ' Both switches use SyntaxPosition 8, which is also what the reconcile switch uses. That
        ' places them after the scope at 6 and before the value fields at 9.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).DisplayName = "Exclude range"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).Switch = "excluderange"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SyntaxPosition = 8
        ' Index mirrors the array slot: 0 here and 1 for the iprange item.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).Index = 0
        ' Runs only after slot 0 is filled. It is passed parentIndeX_ rather than the item, so it
        ' reaches its target by walking the global tree again.
        InitializeNetshDHCPServerMScopeDeleteExcludeRangeData(parentIndeX_)

        ' Slot 1 gets the same four assignments as slot 0, with its own name and switch.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).DisplayName = "IP range"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).Switch = "iprange"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).Index = 1
        ' Runs last, after slot 1 is filled, with the same parentIndeX_.
        InitializeNetshDHCPServerMScopeDeleteIPRangeData(parentIndeX_)

    End Function

End Module
#End Region

#Region "Netsh DHCP Server MSCope Dump"
Module DHCP_Server_MScope_Dump

    ''' <summary>
    ''' Builds the dump leaf in place at children 2, 2, 6 and 2 of the root entry, with four items:
    ''' server, scope, output file and help. Calling it again replaces the Item array, so any
    ''' earlier items at this node are dropped.
    ''' </summary>
    Function InitializeNetshDHCPServerMScopeDumpData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Initialized collection count first before initializing or re-initializing textboxcombocmdcollection in order to avoid
        ' outofmemory exception
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Count = 4
        ' Upper bound 3 gives four slots, matching the Count of 4 set just above.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item = New MyCommandItem(3) {}
        ' False here with IsEndOfBranch True is the reverse of the delete and initiate levels.
        ' None of the four items below carries a SubCommandsCollection, so nothing opens a deeper
        ' level from here.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.CurrentlySelectedItemIndex = -1 'Initialized to minus 1 to allow processing of extracted data to start at index 0 
        ' ParentName labels the collection with its full command path.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.ParentName = "Netsh DHCP Server Mscope Dump"

        ' The server item is not IsRequired, while the scope item below is. Both carry the same
        ' SharedValuesGroupIndex values that every other leaf in these modules gives its server
        ' and scope items.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0) = New MyCommandItem With {.Index = 0, .DisplayName = "Server", .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER, .InputControlType = InputControlTypeEnum.TextBox, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 4}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1) = New MyCommandItem With {.Index = 1, .DisplayName = "Target multicast scope", .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_MSCOPE, .InputControlType = InputControlTypeEnum.TextBox, .IsRequired = True, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 6}
        ' The Switch is "> ", with a trailing space, and a FileSave browse dialog is attached. At
        ' SyntaxPosition 9 it has the highest position among the fields, behind only help at 10.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2) = New MyCommandItem With {.Index = 2, .DisplayName = "Output To File", .Switch = "> ", .InputControlType = InputControlTypeEnum.TextBox, .BrowseDialogType = BrowseDialogTypeStruct.FileSave, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 9}
        ' Help items written in place here all use Switch "/?", ExecuteOnDBLClick and the help
        ' background colour, and sit at SyntaxPosition 10.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3) = New MyCommandItem With {.Index = 3, .DisplayName = "Help", .Switch = "/?", .ExecuteOnDBLClick = True, .PermanentBgColor = globalHelpItemBackgroundColoR_, .IsHelpItem = True, .SyntaxPosition = 10}

    End Function

End Module
#End Region

#Region "Netsh DHCP Server MScope Initiate Reconcile"
Module DHCP_Server_MScope_Initiate_Reconcile

    ''' <summary>
    ''' Unlike the other functions, builds a fresh collection locally and returns it, so it takes no
    ''' parentIndeX_ and touches no global path. InitializeNetshDHCPServerMScopeInitiateData calls
    ''' it inline to fill the Reconcile item's SubCommandsCollection. Items are appended one at a
    ''' time by growing the array with ReDim Preserve, and Count is set once at the end from the
    ''' last index.
    ''' </summary>
    Function InitializeNetshDHCPServerMScopeInitiateReconcileData() As MyCommandItemCollection

        Dim MyCommandItm As MyCommandItem
        Dim CommandItms As New MyCommandItemCollection
        ' These are the same leaf flags as the in-place leaves: the three items below belong to
        ' the reconcile command and none opens a further level.
        CommandItms.ExtractDataOfSelectedItemOnly = False
        CommandItms.IsEndOfBranch = True
        CommandItms.CurrentlySelectedItemIndex = -1 'Initialized to minus 1 to allow processing of extracted data to start at index 0 
        MyCommandItm = New MyCommandItem
        ' myitemindex starts at -1 and rises before each item, so items land at 0, 1 and 2.
        ' syntaxposition starts at 6 and also rises before each item, reaching 7, 8 and 9.
        Dim myitemindex As Integer = -1
        Dim syntaxposition As Integer = 6

        ' InitializeMyCommandItem supplies each of the first two items, while the help item
        ' further down uses New MyCommandItem directly.
        MyCommandItm = InitializeMyCommandItem()
        myitemindex += 1
        syntaxposition += 1
        With MyCommandItm
            .Index = myitemindex
            .DisplayName = "target server"
            .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' The fixed 4 overrides the counter, which stands at 7 for this item.
            .SyntaxPosition = 4
        End With
        ' Each pass resizes Item to upper bound myitemindex, so 0, then 1, then 2, keeping the
        ' entries already stored.
        ReDim Preserve CommandItms.Item(myitemindex)
        CommandItms.Item(myitemindex) = MyCommandItm

        ' The second item follows the same steps as the first, so it lands at index 1.
        MyCommandItm = InitializeMyCommandItem()
        myitemindex += 1
        syntaxposition += 1
        With MyCommandItm
            .Index = myitemindex
            .DisplayName = "target multicast scope"
            .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_MSCOPE
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' The fixed 6 again overrides the counter, which is 8 here.
            .SyntaxPosition = 6
        End With
        ReDim Preserve CommandItms.Item(myitemindex)
        CommandItms.Item(myitemindex) = MyCommandItm

        MyCommandItm = New MyCommandItem
        myitemindex += 1
        syntaxposition += 1
        ' Only this item takes its SyntaxPosition from the counter, which is 9 after three
        ' increments. Its Switch is "?" rather than the "/?" used by the help items written in
        ' place.
        MyCommandItm.Index = myitemindex : MyCommandItm.DisplayName = "Help" : MyCommandItm.Switch = "?" : MyCommandItm.ExecuteOnDBLClick = True : MyCommandItm.PermanentBgColor = globalHelpItemBackgroundColoR_ : MyCommandItm.IsHelpItem = True : MyCommandItm.SyntaxPosition = syntaxposition
        ReDim Preserve CommandItms.Item(myitemindex)
        CommandItms.Item(myitemindex) = MyCommandItm
        ' With myitemindex at 2, Count becomes 3, matching the array length left by the last
        ' ReDim.
        CommandItms.Count = myitemindex + 1
        Return CommandItms
    End Function

End Module
#End Region

#Region "Netsh DHCP Server MSCope Initiate"
Module DHCP_Server_MScope_Initiate

    ''' <summary>
    ''' Writes the initiate level at children 2, 2, 6 and 3 as a single switch, reconcile. Its child
    ''' collection comes from calling InitializeNetshDHCPServerMScopeInitiateReconcileData inline,
    ''' so the reconcile leaf exists before it is stored and needs no index path of its own.
    ''' </summary>
    Function InitializeNetshDHCPServerMScopeInitiateData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Initialized collection count first before initializing or re-initializing textboxcombocmdcollection in order to avoid
        ' outofmemory exception
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3).SubCommandsCollection.Count = 1
        ' Upper bound 0 gives exactly the one slot counted above.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3).SubCommandsCollection.Item = New MyCommandItem(0) {}
        ' This is the same flag pair as the delete level: the node holds a switch with its own
        ' child collection, so it is not the end of a branch.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3).SubCommandsCollection.IsEndOfBranch = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3).SubCommandsCollection.CurrentlySelectedItemIndex = -1 'Initialized to minus 1 to allow processing of extracted data to start at index 0 
        ' Slot 0 is then filled in one statement with Index 0, switch reconcile at SyntaxPosition
        ' 8, and the returned reconcile collection as its SubCommandsCollection.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3).SubCommandsCollection.ParentName = "Netsh DHCP Server MScope Initiate"
        'DHCP\Server\MScope\Initiate

        '. Reconcile         reconcile <target server> <target mscope>
        '<target server>  DHCP Server
        '<target mscope>  DHCP Server MScope

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0) = New MyCommandItem With {.Index = 0, .DisplayName = "Reconcile", .Switch = "reconcile", .SyntaxPosition = 8, .SubCommandsCollection = InitializeNetshDHCPServerMScopeInitiateReconcileData()}

    End Function

End Module
#End Region

#Region "Netsh DHCP Server MSCope Set Comment"
Module DHCP_Server_MScope_Set_Comment

    ''' <summary>
    ''' Writes the set comment leaf at children 2, 2, 6, 4 and 0. This is one level deeper than dump
    ''' and initiate because the set node sits at index 4 and comment is its child 0. The lease and
    ''' mscope leaves use children 1 and 2 of that same node, so the set node must already hold at
    ''' least three items.
    ''' </summary>
    Function InitializeNetshDHCPServerMScopeSetCommentData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Initialized collection count first before initializing or re-initializing textboxcombocmdcollection in order to avoid
        ' outofmemory exception
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 4
        ' Four slots, upper bound 3, hold server, scope, new comment and help.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item = New MyCommandItem(3) {}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1 'Initialized to minus 1 to allow processing of extracted data to start at index 0 
        ' ParentName names the full command path of this leaf.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "Netsh DHCP Server MScope Set Comment"

        ' As in every leaf written in place here, the server is optional and the scope on the next
        ' line is IsRequired.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0) = New MyCommandItem With {.Index = 0, .DisplayName = "Target server", .InputControlType = InputControlTypeEnum.TextBox, .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 4}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1) = New MyCommandItem With {.Index = 1, .DisplayName = "Target multicast scope", .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_MSCOPE, .InputControlType = InputControlTypeEnum.TextBox, .IsRequired = True, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 6}
        ' New Comment has no IsRequired, so it is the only optional value field among the three
        ' set leaves; Time and New Name are both required.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2) = New MyCommandItem With {.Index = 2, .DisplayName = "New Comment", .InputControlType = InputControlTypeEnum.TextBox, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 9}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3) = New MyCommandItem With {.Index = 3, .DisplayName = "Help", .Switch = "/?", .ExecuteOnDBLClick = True, .PermanentBgColor = globalHelpItemBackgroundColoR_, .IsHelpItem = True, .SyntaxPosition = 10}

    End Function

End Module
#End Region

#Region "Netsh DHCP Server MSCope Set lease"
Module DHCP_Server_MScope_Set_Lease

    ''' <summary>
    ''' Same shape as the set comment leaf, at child 1 of the set node, with Time as the value
    ''' field.
    ''' </summary>
    Function InitializeNetshDHCPServerMScopeSetLeaseData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Initialized collection count first before initializing or re-initializing textboxcombocmdcollection in order to avoid
        ' outofmemory exception
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 4
        ' Four slots hold server, scope, time and help.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item = New MyCommandItem(3) {}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1 'Initialized to minus 1 to allow processing of extracted data to start at index 0 
        ' ParentName names the full command path of this leaf.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "Netsh DHCP Server MScope Set Lease"

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0) = New MyCommandItem With {.Index = 0, .DisplayName = "Target server", .InputControlType = InputControlTypeEnum.TextBox, .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 4}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1) = New MyCommandItem With {.Index = 1, .DisplayName = "Target multicast scope", .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_MSCOPE, .InputControlType = InputControlTypeEnum.TextBox, .IsRequired = True, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 6}
        ' Time is IsRequired and takes SyntaxPosition 9, the value position that follows the scope
        ' at 6.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2) = New MyCommandItem With {.Index = 2, .DisplayName = "Time", .InputControlType = InputControlTypeEnum.TextBox, .IsRequired = True, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 9}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3) = New MyCommandItem With {.Index = 3, .DisplayName = "Help", .Switch = "/?", .ExecuteOnDBLClick = True, .PermanentBgColor = globalHelpItemBackgroundColoR_, .IsHelpItem = True, .SyntaxPosition = 10}

    End Function

End Module
#End Region

#Region "Netsh DHCP Server MSCope Set mscope"
Module DHCP_Server_MScope_Set_MScope

    ''' <summary>
    ''' Same shape again, at child 2 of the set node, with New Name as the value field.
    ''' </summary>
    Function InitializeNetshDHCPServerMScopeSetMScopeData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Initialized collection count first before initializing or re-initializing textboxcombocmdcollection in order to avoid
        ' outofmemory exception
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Count = 4
        ' Four slots hold server, scope, new name and help.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item = New MyCommandItem(3) {}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.CurrentlySelectedItemIndex = -1 'Initialized to minus 1 to allow processing of extracted data to start at index 0 
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.ParentName = "Netsh DHCP Server MScope Set MScope"

        ' The server and scope items match those of the other set leaves field for field.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0) = New MyCommandItem With {.Index = 0, .DisplayName = "Target server", .InputControlType = InputControlTypeEnum.TextBox, .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 4}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1) = New MyCommandItem With {.Index = 1, .DisplayName = "Target multicast scope", .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_MSCOPE, .InputControlType = InputControlTypeEnum.TextBox, .IsRequired = True, .AutoQuote = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 6}
        ' This is the only item in these modules with Flag1 set, and it is also IsRequired.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2) = New MyCommandItem With {.Index = 2, .DisplayName = "New Name", .InputControlType = InputControlTypeEnum.TextBox, .IsRequired = True, .AutoQuote = True, .Flag1 = True, .PermanentBgColor = globalItemGroup_1_BackgroundColoR_, .SyntaxPosition = 9}
        ' Help keeps SyntaxPosition 10, after the value at 9.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3) = New MyCommandItem With {.Index = 3, .DisplayName = "Help", .Switch = "/?", .ExecuteOnDBLClick = True, .PermanentBgColor = globalHelpItemBackgroundColoR_, .IsHelpItem = True, .SyntaxPosition = 10}

    End Function

End Module
#End Region
