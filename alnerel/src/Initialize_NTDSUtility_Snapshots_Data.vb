''' <summary>
''' Builds the snapshot menu, ten entries from Launch to Quit, and the one-field index-or-GUID list
''' that its Delete, Mount and Unmount entries all use as their sub-collection. The menu function
''' raises globalNextSyntaxPosition_ by one, gives that value to each entry, and calls the
''' sub-builders while the counter is raised, then lowers it before returning. The index-or-GUID
''' builder reads the counter without changing it and places its field one higher. Under this menu,
''' a counter of g on entry therefore gives the entries position g + 1 and the field position g + 2.
''' </summary>
Friend Module Initialize_NTDSUtility_Snapshots_Data

    ''' <summary>
    ''' Entries are appended in display order, and Index always copies i, so inserting a block in
    ''' place renumbers everything after it.
    ''' </summary>
    Friend Function InitializeNTDSUtilitySnapshotsData() As MyCommandItemCollection

        Dim SnapshotsCollection As New MyCommandItemCollection

        ' The menu sets True, whereas the index-or-GUID list below sets False.
        SnapshotsCollection.ExtractDataOfSelectedItemOnly = True

        ' ----------set the level of this script in the syntax tree

        SnapshotsCollection.CurrentlySelectedItemIndex = -1
        ' -1 makes the first increment fill slot 0.
        Dim i As Integer = -1

        ' Launch
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1

        i = i + 1
        ' The counter is raised just above, so Launch and every later entry share the same
        ' position.
        ReDim Preserve SnapshotsCollection.Item(i)

        SnapshotsCollection.Item(i).DisplayName = ">Launch->"
        SnapshotsCollection.Item(i).Switch = "Snapshot"
        SnapshotsCollection.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        SnapshotsCollection.Item(i).Index = i
        SnapshotsCollection.Item(i).IsLeaf = True
        SnapshotsCollection.Item(i).ExecuteOnDBLClick = True

        ' activate instance
        i = i + 1
        ReDim Preserve SnapshotsCollection.Item(i)

        SnapshotsCollection.Item(i).DisplayName = "Activate inst."
        SnapshotsCollection.Item(i).FullName = ""
        SnapshotsCollection.Item(i).Switch = "Activate instance"
        SnapshotsCollection.Item(i).Description = "Set 'NTDS' or a specific AD LDS instance as the active instance"
        SnapshotsCollection.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        SnapshotsCollection.Item(i).Index = i
        SnapshotsCollection.Item(i).SubCommandsCollection = Initialize_NTDSUtility_Activate_Instance_Data.InitializeNTDSUtilityActivateInstanceData()


        ' Create
        i = i + 1
        ReDim Preserve SnapshotsCollection.Item(i)

        SnapshotsCollection.Item(i).DisplayName = "Create"
        SnapshotsCollection.Item(i).Description = "Create a snapshot"
        SnapshotsCollection.Item(i).Switch = "Create"
        SnapshotsCollection.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        SnapshotsCollection.Item(i).Index = i
        ' Create, List all and List mounted set ExecuteOnDBLClick without IsLeaf or a
        ' sub-collection.
        SnapshotsCollection.Item(i).ExecuteOnDBLClick = True



        ' Delete
        i = i + 1
        ReDim Preserve SnapshotsCollection.Item(i)

        SnapshotsCollection.Item(i).DisplayName = "Delete"
        SnapshotsCollection.Item(i).Description = "Delete snapshot(s)"
        SnapshotsCollection.Item(i).Switch = "Delete"
        SnapshotsCollection.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        SnapshotsCollection.Item(i).Index = i
        ' This is built while the counter is raised, so its Index/GUID field sits one position
        ' deeper than this entry.
        SnapshotsCollection.Item(i).SubCommandsCollection = Initialize_NTDSUtility_Snapshots_Delete_Data.InitializeNTDSUtilitySnapshotsDeleteData()


        'list all 
        i = i + 1
        ReDim Preserve SnapshotsCollection.Item(i)

        SnapshotsCollection.Item(i).DisplayName = "List all"
        SnapshotsCollection.Item(i).Description = "List snapshots"
        SnapshotsCollection.Item(i).Switch = "List all"
        SnapshotsCollection.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        SnapshotsCollection.Item(i).Index = i
        SnapshotsCollection.Item(i).ExecuteOnDBLClick = True


        ' list mounted
        i = i + 1
        ReDim Preserve SnapshotsCollection.Item(i)

        SnapshotsCollection.Item(i).DisplayName = "List mounted"
        SnapshotsCollection.Item(i).Description = "List mounted snapshots"
        SnapshotsCollection.Item(i).Switch = "List mounted"
        SnapshotsCollection.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        SnapshotsCollection.Item(i).Index = i
        SnapshotsCollection.Item(i).ExecuteOnDBLClick = True


        ' mount
        i = i + 1
        ReDim Preserve SnapshotsCollection.Item(i)

        SnapshotsCollection.Item(i).DisplayName = "Mount"
        SnapshotsCollection.Item(i).Description = "Mount snapshot"
        SnapshotsCollection.Item(i).Switch = "Mount"
        SnapshotsCollection.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        SnapshotsCollection.Item(i).Index = i
        ' Each call to the index-or-GUID builder creates a new collection, so Delete, Mount and
        ' Unmount each get their own copy instead of sharing one.
        SnapshotsCollection.Item(i).SubCommandsCollection = Initialize_NTDSUtility_Snapshots_Delete_Data.InitializeNTDSUtilitySnapshotsDeleteData()

        ' unmount
        i = i + 1
        ReDim Preserve SnapshotsCollection.Item(i)

        SnapshotsCollection.Item(i).DisplayName = "Unmount"
        SnapshotsCollection.Item(i).Description = "Unmount snapshot"
        SnapshotsCollection.Item(i).Switch = "Unmount"
        SnapshotsCollection.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        SnapshotsCollection.Item(i).Index = i
        SnapshotsCollection.Item(i).SubCommandsCollection = Initialize_NTDSUtility_Snapshots_Delete_Data.InitializeNTDSUtilitySnapshotsDeleteData()


        'Help
        i = i + 1
        ReDim Preserve SnapshotsCollection.Item(i)

        SnapshotsCollection.Item(i).DisplayName = "Help"
        SnapshotsCollection.Item(i).Switch = "Help"
        SnapshotsCollection.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        SnapshotsCollection.Item(i).Index = i
        SnapshotsCollection.Item(i).ExecuteOnDBLClick = True
        ' Help and Launch are the only entries here that set IsLeaf.
        SnapshotsCollection.Item(i).IsLeaf = True


        ' Quit
        i = i + 1
        ReDim Preserve SnapshotsCollection.Item(i)

        SnapshotsCollection.Item(i).DisplayName = "<-Quit<"
        SnapshotsCollection.Item(i).Switch = "Quit"
        SnapshotsCollection.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        SnapshotsCollection.Item(i).Index = i
        SnapshotsCollection.Item(i).ExecuteOnDBLClick = True

        ' Ten entries leave i at 9, so Count becomes 10. Count is not kept up to date before this
        ' line.
        SnapshotsCollection.Count = i + 1

        ' Restores the caller's level; without this step, builders run after this menu would read
        ' a counter one too high.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ - 1

        Return SnapshotsCollection


    End Function


End Module


Friend Module Initialize_NTDSUtility_Snapshots_Delete_Data

    ''' <summary>
    ''' Reads globalNextSyntaxPosition_ without writing it. Called from the snapshot menu with the
    ''' counter at g + 1, its single field gets position g + 2.
    ''' </summary>
    Friend Function InitializeNTDSUtilitySnapshotsDeleteData() As MyCommandItemCollection

        Dim MyReturnedCommandCollection As New MyCommandItemCollection

        MyReturnedCommandCollection.ExtractDataOfSelectedItemOnly = False
        MyReturnedCommandCollection.IsEndOfBranch = True
        MyReturnedCommandCollection.CurrentlySelectedItemIndex = -1
        Dim NewCommand As New MyCommandItem

        Dim itemIndex As Integer = -1
        ' itemSyntaxPosition starts at the counter's value and is incremented before use, so the
        ' field is always one level below its caller.
        Dim itemSyntaxPosition As Integer = globalNextSyntaxPosition_

        ' index or guid
        NewCommand = Functions.InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        itemSyntaxPosition = itemSyntaxPosition + 1

        NewCommand.Index = itemIndex
        NewCommand.DisplayName = "Index/GUID"
        NewCommand.InputControlType = InputControlTypeEnum.TextBox ' for textbox
        NewCommand.IsRequired = True
        ' AutoQuote is set, as on the port field. Count below ends at 1 because only one field is
        ' added.
        NewCommand.AutoQuote = True
        NewCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        NewCommand.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve MyReturnedCommandCollection.Item(itemIndex)
        MyReturnedCommandCollection.Item(itemIndex) = NewCommand

        MyReturnedCommandCollection.Count = itemIndex + 1

        Return MyReturnedCommandCollection

    End Function

End Module
