''' <summary>
''' Builds the Partition management menu: fifteen entries in display order, from a Launch item
''' through the partition commands, Help and List, to Quit. The function raises the shared
''' globalNextSyntaxPosition_ by one on entry and gives that value to every entry as its
''' SyntaxPosition. It builds the sub-collections of the entries that take parameters while the
''' counter is raised, and lowers the counter again before returning, so menus built after it start
''' from the value they had. Entries are appended one at a time with ReDim Preserve, and Count is
''' set once at the end from the last index.
''' </summary>
Friend Module Initialize_NTDSUtility_Partition_Management_Data

    ''' <summary>
    ''' If the counter is g on entry, every entry gets position g + 1 and the counter is g again on
    ''' return; for example, g = 2 puts all fifteen entries at 3.
    ''' </summary>
    Friend Function InitializeNTDSUtilityPartitionManagementData() As MyCommandItemCollection

        Dim PartitionManagementCollection As New MyCommandItemCollection

        ' The menu sets True, whereas the parameter lists under it set False.
        PartitionManagementCollection.ExtractDataOfSelectedItemOnly = True

        ' ----------set the level of this script in the syntax tree

        PartitionManagementCollection.CurrentlySelectedItemIndex = -1
        ' i holds the index of the last entry added. Starting at -1 makes the first increment land
        ' on slot 0.
        Dim i As Integer = -1


        ' Launch
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1

        ' The counter is raised just above, before any entry or sub-collection is built, so all of
        ' them see the deeper level.
        i = i + 1
        ' ReDim Preserve grows the array to i + 1 slots and keeps the entries already filled; the
        ' new slot's fields are then written directly.
        ReDim Preserve PartitionManagementCollection.Item(i)

        ' Launch, Help and List set IsLeaf and ExecuteOnDBLClick and have no
        ' SubCommandsCollection.
        PartitionManagementCollection.Item(i).DisplayName = ">Launch->"
        PartitionManagementCollection.Item(i).Switch = "Partition management"
        PartitionManagementCollection.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        ' Every entry copies i into Index, so Index always equals the slot number. Inserting a new
        ' block anywhere renumbers the entries after it automatically.
        PartitionManagementCollection.Item(i).Index = i
        PartitionManagementCollection.Item(i).IsLeaf = True
        PartitionManagementCollection.Item(i).ExecuteOnDBLClick = True


        ' add nc replica
        i = i + 1
        ReDim Preserve PartitionManagementCollection.Item(i)

        PartitionManagementCollection.Item(i).DisplayName = "Add NC replica"
        ' Description holds the explanatory text; Launch, Help and Quit set none.
        PartitionManagementCollection.Item(i).Description = "Add a Domain Controller (DC) to the replica set for an application directory partition"
        PartitionManagementCollection.Item(i).Switch = "Add nc replica"
        PartitionManagementCollection.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        PartitionManagementCollection.Item(i).Index = i
        ' This builder uses the fixed positions 3 and 4 and ignores the counter raised above.
        PartitionManagementCollection.Item(i).SubCommandsCollection = NTDSUtility_DomainMgmt_AddNCReplica.InitializeNTDSUtilityDomainMgmtAddNCReplicaData()


        'connections
        i = i + 1
        ReDim Preserve PartitionManagementCollection.Item(i)

        PartitionManagementCollection.Item(i).DisplayName = "Connections"
        PartitionManagementCollection.Item(i).Description = "Connect to a specific domain controller"
        PartitionManagementCollection.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        PartitionManagementCollection.Item(i).Index = i
        ' This entry sets no Switch, only a sub-collection.
        PartitionManagementCollection.Item(i).SubCommandsCollection = NTDSUtilityConfigSettingsConnections.InitializeNTDSUtilityConfigSettingsConnectionsData()


        ' create nc
        i = i + 1
        ReDim Preserve PartitionManagementCollection.Item(i)

        PartitionManagementCollection.Item(i).DisplayName = "Create NC"
        PartitionManagementCollection.Item(i).Description = "Create an application directory partition"
        PartitionManagementCollection.Item(i).Switch = "Create nc"
        PartitionManagementCollection.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        PartitionManagementCollection.Item(i).Index = i
        PartitionManagementCollection.Item(i).SubCommandsCollection = Initialize_NTDSUtility_Partition_Management_Create_NC_Data.InitializeNTDSUtilityPartitionManagementCreateNCData()

        ' delete nc
        i = i + 1
        ReDim Preserve PartitionManagementCollection.Item(i)

        PartitionManagementCollection.Item(i).DisplayName = "Delete NC"
        PartitionManagementCollection.Item(i).Description = " Completely remove an application directory partition"
        PartitionManagementCollection.Item(i).Switch = "Delete nc"
        PartitionManagementCollection.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        PartitionManagementCollection.Item(i).Index = i
        PartitionManagementCollection.Item(i).SubCommandsCollection = NTDSUtility_DomainMgmt_DeleteNC.InitializeNTDSUtilityDomainMgmtDeleteNCData()

        'Help
        i = i + 1
        ReDim Preserve PartitionManagementCollection.Item(i)

        PartitionManagementCollection.Item(i).DisplayName = "Help"
        PartitionManagementCollection.Item(i).Switch = "Help"
        PartitionManagementCollection.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        PartitionManagementCollection.Item(i).Index = i
        ' Help, like Launch and List, pairs ExecuteOnDBLClick with IsLeaf.
        PartitionManagementCollection.Item(i).ExecuteOnDBLClick = True
        PartitionManagementCollection.Item(i).IsLeaf = True


        ' list
        i = i + 1
        ReDim Preserve PartitionManagementCollection.Item(i)

        PartitionManagementCollection.Item(i).DisplayName = "List"
        PartitionManagementCollection.Item(i).Description = "List known naming contexts"
        PartitionManagementCollection.Item(i).Switch = "List"
        PartitionManagementCollection.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        PartitionManagementCollection.Item(i).Index = i
        PartitionManagementCollection.Item(i).ExecuteOnDBLClick = True
        PartitionManagementCollection.Item(i).IsLeaf = True


        ' list nc info
        i = i + 1
        ReDim Preserve PartitionManagementCollection.Item(i)

        PartitionManagementCollection.Item(i).DisplayName = "List NC info"
        PartitionManagementCollection.Item(i).Description = "Show the reference domain, and replication delays for an application directory partition"
        PartitionManagementCollection.Item(i).Switch = "List nc information"
        PartitionManagementCollection.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        PartitionManagementCollection.Item(i).Index = i
        PartitionManagementCollection.Item(i).SubCommandsCollection = NTDSUtility_DomainMgmt_ListNCInfo.InitializeNTDSUtilityDomainMgmtListNCInfoData()


        ' list nc replicas
        i = i + 1
        ReDim Preserve PartitionManagementCollection.Item(i)

        PartitionManagementCollection.Item(i).DisplayName = "List NC replicas"
        PartitionManagementCollection.Item(i).Description = "Show the list of Domain Controllers (DC) in the replica set for an application directory partition"
        PartitionManagementCollection.Item(i).Switch = "List nc replicas"
        PartitionManagementCollection.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        PartitionManagementCollection.Item(i).Index = i
        PartitionManagementCollection.Item(i).SubCommandsCollection = NTDSUtility_DomainMgmt_ListNCInfo.InitializeNTDSUtilityDomainMgmtListNCInfoData()


        ' precreate
        i = i + 1
        ReDim Preserve PartitionManagementCollection.Item(i)

        PartitionManagementCollection.Item(i).DisplayName = "Precreate CRO"
        PartitionManagementCollection.Item(i).Description = "Precreate cross reference object for domain or application directory partition"
        PartitionManagementCollection.Item(i).Switch = "Precreate"
        PartitionManagementCollection.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        PartitionManagementCollection.Item(i).Index = i
        PartitionManagementCollection.Item(i).SubCommandsCollection = NTDSUtility_DomainMgmt_Precreate.InitializeNTDSUtilityDomainMgmtPrecreateData()


        ' remove nc replica
        i = i + 1
        ReDim Preserve PartitionManagementCollection.Item(i)

        PartitionManagementCollection.Item(i).DisplayName = "Rmv NC replica"
        ' FullName holds the unabbreviated label wherever DisplayName is shortened; this entry and
        ' the three after it set it.
        PartitionManagementCollection.Item(i).FullName = "Remove NC Replica"
        PartitionManagementCollection.Item(i).Description = "Delete a Domain Controller (DC) from the replica set for an application directory partition"
        PartitionManagementCollection.Item(i).Switch = "Remove nc replica"
        PartitionManagementCollection.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        PartitionManagementCollection.Item(i).Index = i
        PartitionManagementCollection.Item(i).SubCommandsCollection = NTDSUtility_DomainMgmt_RemNCReplica.InitializeNTDSUtilityDomainMgmtRemNCReplicaData()


        ' select op target
        i = i + 1
        ReDim Preserve PartitionManagementCollection.Item(i)

        PartitionManagementCollection.Item(i).DisplayName = "Select op target"
        PartitionManagementCollection.Item(i).FullName = "Select operation target"
        PartitionManagementCollection.Item(i).Description = "Select sites, servers, domains, roles and naming contexts"
        PartitionManagementCollection.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        PartitionManagementCollection.Item(i).Index = i
        ' Like Connections, this entry sets no Switch.
        PartitionManagementCollection.Item(i).SubCommandsCollection = NTDSUtility_DomainMgmt_SelOpTarget.InitializeNTDSUtilityDomainMgmtSelOpTargetData()


        ' set nc ref domain
        i = i + 1
        ReDim Preserve PartitionManagementCollection.Item(i)

        PartitionManagementCollection.Item(i).DisplayName = "Set NC ref dom"
        PartitionManagementCollection.Item(i).FullName = "Set NC Reference Domain"
        PartitionManagementCollection.Item(i).Description = "Set the reference domain of an application directory partition"
        PartitionManagementCollection.Item(i).Switch = "Set nc reference domain"
        PartitionManagementCollection.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        PartitionManagementCollection.Item(i).Index = i
        PartitionManagementCollection.Item(i).SubCommandsCollection = NTDSUtility_DomainMgmt_SetNCRefDomain.InitializeNTDSUtilityDomainMgmtSetNCRefDomainData()


        ' set nc replicate notification delay
        i = i + 1
        ReDim Preserve PartitionManagementCollection.Item(i)

        PartitionManagementCollection.Item(i).DisplayName = "Notification Dly"
        PartitionManagementCollection.Item(i).FullName = "Set NC Replicate Notification delay"
        PartitionManagementCollection.Item(i).Description = "Set the notification delays of a directory partition"
        PartitionManagementCollection.Item(i).Switch = "Set nc replicate notification delay"
        PartitionManagementCollection.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        PartitionManagementCollection.Item(i).Index = i
        PartitionManagementCollection.Item(i).SubCommandsCollection = NTDSUtility_DomainMgmt_SetNCReplNotDelay.InitializeNTDSUtilityDomainMgmtSetNCReplNotDelayData()


        ' Quit
        i = i + 1
        ReDim Preserve PartitionManagementCollection.Item(i)

        ' Quit is the last entry added, so its i decides the final Count.
        PartitionManagementCollection.Item(i).DisplayName = "<-Quit<"
        PartitionManagementCollection.Item(i).Switch = "Quit"
        PartitionManagementCollection.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        PartitionManagementCollection.Item(i).Index = i
        ' Quit sets ExecuteOnDBLClick but not IsLeaf.
        PartitionManagementCollection.Item(i).ExecuteOnDBLClick = True


        ' This is the only place Count is written. With fifteen entries, i ends at 14 and Count
        ' becomes 15; before this line Count does not describe the array.
        PartitionManagementCollection.Count = i + 1

        ' Undoes the raise made at the top. Without this step, every builder called after this one
        ' that reads the counter would see a value one too high.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ - 1

        Return PartitionManagementCollection

    End Function

End Module
