''' <summary>
''' Builds the nested menu data for the netsh DHCP v4 commands as MyCommandItemCollection trees. The
''' root builder lists the top-level verbs and calls the Delete, Dump and Set builders, plus
''' builders from other modules, attaching each result as that entry's SubCommandsCollection, so one
''' root call builds the whole subtree at once. Each builder grows its Item array one slot at a
''' time, keeps each entry's Index equal to its array position, and sets Count to the last index
''' plus one. The Diagnostics builder works differently: it writes into the already built global
''' NetCommandsVirtualListviewTrEE_ at a fixed path under the given parent index, so that tree must
''' exist before it is called.
''' </summary>
Module Netsh_DHCP_V4_Delete
    ''' <summary>
    ''' Creates data for the netsh DHCP v4 delete command
    ''' </summary>
    Public Function InitializeNetshDHCPV4DeleteData() As MyCommandItemCollection
        ' The function name doubles as the result variable, so everything configured through it
        ' below is exactly what the caller receives, with no explicit Return needed.
        InitializeNetshDHCPV4DeleteData = New MyCommandItemCollection
        Dim myIndex As Integer
        With InitializeNetshDHCPV4DeleteData
            ' True marks this collection as a list of alternatives where only the chosen entry's
            ' data is used, and -1 lies outside the 0-based item range, so no entry starts out
            ' selected.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
        End With

        ' Starting at -1 works because each block increments before it writes, so the first entry
        ' lands in slot 0 and the last value of myIndex is the highest used slot.
        myIndex = -1
        ' Every entry in this list shares SyntaxPosition 7, one more than the 6 the root DHCP v4
        ' list gives its verbs, including this Delete entry.
        Dim checkOnValue As Integer = 7
        'index is incremented at the beginning

        With InitializeNetshDHCPV4DeleteData
            myIndex = myIndex + 1
            ' ReDim Preserve grows the array to myIndex + 1 slots while keeping the entries
            ' already written; without Preserve every earlier entry would be wiped on each step.
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "class"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "class"
            ' Index mirrors the array slot, so inserting or reordering blocks also means keeping
            ' each Index in step with its position.
            .Item(myIndex).Index = myIndex
            ' The child list is built right here, so building the Delete list also builds every
            ' nested delete sub-list before this function returns.
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPV4DeleteClassData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "DNS credentials"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "dnscredentials"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPV4DeleteDNSCredentialsData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "filter"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "filter"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPV4DeleteFilterData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "filter exemption"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "filterexemption"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPV4AddFilterExemptionData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "M scope"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "mscope"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPV4DeleteClassData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "option def"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "optiondef"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPV4DeleteOptiondefData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "option value"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "optionvalue"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPV4DeleteOptionvalueData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "scope"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "scope"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPV4DeleteScopeData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "super scope"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "superscope"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPV4DeleteClassData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "Help"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "help"
            .Item(myIndex).Index = myIndex
            ' Unlike the other entries, Help gets no SubCommandsCollection and is marked to run on
            ' double click instead.
            .Item(myIndex).ExecuteOnDBLClick = True

            ' Ten blocks fill slots 0 to 9, giving Count 10; Count is set only once here, so a new
            ' block is counted automatically only if it sits above this line.
            .Count = myIndex + 1
        End With
    End Function
End Module

Module Netsh_DHCP_V4_Dump
    ''' <summary>
    ''' Creates data for the netsh DHCP v4 dump command
    ''' </summary>
    Public Function InitializeNetshDHCPV4DumpData() As MyCommandItemCollection
        ' Unlike the menu builders, this list is a leaf (IsEndOfBranch) and does not restrict
        ' extraction to the selected item, so all its entries contribute data together.
        Dim myItemsCollection As New MyCommandItemCollection
        With myItemsCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With

        ' This fresh instance is replaced by the result of InitializeMyCommandItem a few lines
        ' below before any field is set.
        Dim myItem As New MyCommandItem
        Dim myIndex As Integer = -1
        ' checkValue is raised once per added entry, so it reaches 9 (7 + 1 + 1) by the Help item;
        ' the target server entry ignores it and uses a fixed SyntaxPosition of 4.
        Dim checkValue As Integer = 7

        myItem = InitializeMyCommandItem()
        myIndex = myIndex + 1
        'increment checkValue only when my index is modified
        checkValue = checkValue + 1
        With myItem
            .Index = myIndex
            .DisplayName = "target server"
            .SharedValuesGroupIndex = 9
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With
        ' The slot must exist before the assignment, otherwise writing Item(myIndex) would run
        ' past the end of the array.
        ReDim Preserve myItemsCollection.Item(myIndex)
        myItemsCollection.Item(myIndex) = myItem

        Dim helpMyItem As New MyCommandItem
        myIndex = myIndex + 1
        checkValue = checkValue + 1
        With helpMyItem
            .Index = myIndex
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Gives Help position 9, after the target server at position 4.
            .SyntaxPosition = checkValue
        End With
        ReDim Preserve myItemsCollection.Item(myIndex)
        myItemsCollection.Item(myIndex) = helpMyItem

        ' Two entries at slots 0 and 1 give Count 2.
        myItemsCollection.Count = myIndex + 1 '0 based
        InitializeNetshDHCPV4DumpData = myItemsCollection
    End Function
End Module
Module Netsh_DHCP_V4_Set
    ''' <summary>
    ''' Creates data for the netsh DHCP v4 set command
    ''' </summary>
    Public Function InitializeNetshDHCPV4SetData() As MyCommandItemCollection
        ' Same pattern as the Delete builder: the function name is the result variable and the
        ' list is a single-choice menu with nothing selected.
        InitializeNetshDHCPV4SetData = New MyCommandItemCollection
        Dim myIndex As Integer
        With InitializeNetshDHCPV4SetData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
        End With

        myIndex = -1
        ' All Set entries share SyntaxPosition 7, matching the other second-level lists under the
        ' root.
        Dim checkOnValue As Integer = 7
        'index is incremented at the beginning

        With InitializeNetshDHCPV4SetData
            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "bindings"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "bindings"
            .Item(myIndex).Index = myIndex
            ' Bindings can be run directly by double click and also opens its own sub-list, so it
            ' carries both settings.
            .Item(myIndex).ExecuteOnDBLClick = True
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPV4SetBindingsData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "Detect confl ret"
            ' The short DisplayName fits the list, while FullName keeps the unshortened wording.
            .Item(myIndex).FullName = "Detect conflict retry"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "detectconflictretry"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPV4SetDetectConflictRetryData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "DNS credentials"
            ' Description is filled only for the two DNS entries; the other Set entries leave it
            ' unset.
            .Item(myIndex).Description = "Set the credentials to be used for all DNS dynamic updates"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "dnscredentials"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPV4SetDNSCredentialsData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "DNS config"
            .Item(myIndex).Description = "Set the dynamic update properties for use by the current DHCP"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "dnsconfig"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPV4SetDNSConfigData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "filter"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "filter"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPV4SetFilterData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "option value"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "optionvalue"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPV4SetOptionValueData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "NAP state"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "napstate"
            .Item(myIndex).Index = myIndex
            ' This builder and the NAP default-fail builder live in other modules under a
            ' different naming scheme; only their return type ties them in.
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPServerServerSetNAPStateData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "NAP def fail"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "napdeffail"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPServerServerSetNAPDefFailData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "user class"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "userclass"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).ExecuteOnDBLClick = True
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPV4SetUserClassData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "vendor class"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "vendorclass"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).ExecuteOnDBLClick = True
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPV4SetUserClassData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "name protection"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "nameprotection"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPV4SetNameProtectionData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "Help"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "help"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).ExecuteOnDBLClick = True

            ' Twelve entries fill slots 0 to 11, giving Count 12.
            .Count = myIndex + 1
        End With
    End Function
End Module
Module Netsh_DHCP_V4
    ''' <summary>
    ''' Creates data for the netsh DHCP v4 command
    ''' </summary>
    Public Function InitializeNetshDHCPV4Data() As MyCommandItemCollection
        ' Root of the DHCP v4 tree; each entry's SubCommandsCollection is built eagerly by its own
        ' builder when this function runs.
        InitializeNetshDHCPV4Data = New MyCommandItemCollection
        Dim myIndex As Integer
        With InitializeNetshDHCPV4Data
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
        End With

        myIndex = -1
        ' The root verbs use SyntaxPosition 6, one before the 7 used by the entries in their child
        ' lists.
        Dim checkOnValue As Integer = 6
        'index is incremented at the beginning

        With InitializeNetshDHCPV4Data
            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "list"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "list"
            .Item(myIndex).Index = myIndex
            ' List has no sub-list and is only run on double click.
            .Item(myIndex).ExecuteOnDBLClick = True

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "Add"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "add"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPV4AddData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "Delete"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "delete"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPV4DeleteData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "Dump"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "dump"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).ExecuteOnDBLClick = True
            ' Dump can both run directly on double click and open its leaf list holding the target
            ' server and help entries.
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPV4DumpData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "Help"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "help"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).ExecuteOnDBLClick = True

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "Set"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "set"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPV4SetData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "Show"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "show"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPV4ShowData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "import"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "import"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPV4ImportData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "export"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "export"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPV4ExportData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "M scope"
            .Item(myIndex).FullName = "Multicast scope"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "mscope"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPServerV4MScopeData()

            myIndex = myIndex + 1
            ReDim Preserve .Item(myIndex)
            .Item(myIndex).DisplayName = "scope"
            .Item(myIndex).SyntaxPosition = checkOnValue
            .Item(myIndex).Switch = "scope"
            .Item(myIndex).Index = myIndex
            .Item(myIndex).SubCommandsCollection = InitializeNetshDHCPServerV4ScopeData()

            ' Eleven entries fill slots 0 to 10, giving Count 11.
            .Count = myIndex + 1
        End With
    End Function
End Module
Module Diagnostics_Connect_IPHost
    ''' <summary>
    ''' Sets the data for the Diagnostics Connect IPHost command. The parent's index is given as reference
    ''' </summary>
    ''' <param name="parentIndeX_"></param>
    Public Function InitializeNetshDiagnosticsConnectIPHostData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Every level of this path must already exist in the global tree: parentIndeX_ picks the
        ' top entry, then slots 4, 0 and 1 are fixed offsets, so a shorter collection at any level
        ' makes this line fail. Count 3 matches the three items written below.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4). _
        SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 3

        'must reset the groupitem collection so that it could be repopulated. it will keep on adding up the number of items
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4). _
        SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2)

        ' The preceding ReDim without Preserve leaves exactly three fresh slots, 0 to 2, so
        ' entries from an earlier call are dropped before this node is refilled.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4). _
        SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
        SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4). _
        SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
        SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4). _
        SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
        SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' ParentName labels this node, which the menu builders above never set on their lists.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4). _
        SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
        SubCommandsCollection.ParentName = "Netsh Diagnostics Connect IPHost"

        Dim myItem As New MyCommandItem
        Dim myIndex As Integer

        ' Slots are set directly to 0, 1 and 2 instead of being counted up, so they must stay
        ' within the three slots allocated above and agree with Count 3.
        myIndex = 0
        With myItem
            .Index = myIndex
            .DisplayName = "Host"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 5
        End With
        ' The item is stored straight into the global tree; the effect of this function is this
        ' change to the tree.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4). _
        SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
        SubCommandsCollection.Item(myIndex) = myItem

        ' Port is filled through the same myItem variable and differs from Host only in Index,
        ' DisplayName and SyntaxPosition 6.
        myIndex = 1
        With myItem
            .Index = myIndex
            .DisplayName = "Port"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4). _
        SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
        SubCommandsCollection.Item(myIndex) = myItem

        ' Help uses its own instance with the "/?" switch and SyntaxPosition 7, after Host at 5
        ' and Port at 6.
        Dim myHelpItem As New MyCommandItem
        myIndex = 2
        With myHelpItem
            .Index = myIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 7
        End With
        ' Writing slot 2 fills the last of the three slots, so all slots counted by Count hold
        ' configured items.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4). _
        SubCommandsCollection.Item(0).SubCommandsCollection.Item(1). _
        SubCommandsCollection.Item(myIndex) = myHelpItem

    End Function
End Module
