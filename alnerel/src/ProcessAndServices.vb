''' <summary>
''' Builds the top-level list of process and service commands: ten command roots, each placed at the
''' array slot equal to its Index. The first nine get a sub-command list from their own builder
''' module, and the last is a GUI tool with none. The builders share globalNextSyntaxPosition_. The
''' first six run back to back on whatever value the previous builder left, while the last four each
''' reset it to 1 first. After the last entry, Count is set and the finished list is stored in
''' ProcessAndServicesVirtualListviewTrEE_.
''' </summary>
Module ProcessAndServices
    ''' <summary>
    ''' Module-level holder for the root list that
    ''' InitializeProcessAndServicesVirtualListviewTrEE_Items builds.
    ''' </summary>
    Public ProcessAndServicesVirtualListviewTrEE_ As MyCommandItemCollection

    ''' <summary>
    ''' Builds the top-level command list and publishes it through
    ''' ProcessAndServicesVirtualListviewTrEE_. Every subtree is built here, in this order. Several
    ''' builders advance globalNextSyntaxPosition_, so reordering entries changes the positions that
    ''' later builders receive.
    ''' </summary>
    Public Function InitializeProcessAndServicesVirtualListviewTrEE_Items() As MyCommandItemCollection

        ' The list is built in a local variable and handed to the module field only after every
        ' entry and Count are in place.
        Dim myCommandItemCollection_ As New MyCommandItemCollection
        ' Ten slots for exactly ten entries (indices 0 to 9). An eleventh entry needs a larger
        ' ReDim, or its assignment throws IndexOutOfRangeException.
        ReDim myCommandItemCollection_.Item(9)

        ' The root list uses True here, unlike the leaf option lists, which set it to False.
        myCommandItemCollection_.ExtractDataOfSelectedItemOnly = True
        myCommandItemCollection_.CurrentlySelectedItemIndex = -1

        Dim objCommandItem As New MyCommandItem
        ' index is advanced before each entry and doubles as the array slot, so entries land at 0
        ' through 9 in the order written.
        Dim index As Int32 = -1

        ' Command roots take position 1, and their sub commands start at 2.
        Dim CurrentSyntaxPosition As Int32 = 1

        ' Each entry starts from the InitializeMyCommandItem defaults before its own fields are
        ' set.
        objCommandItem = Functions.InitializeMyCommandItem
        index += 1
        With objCommandItem
            .Index = index
            .DisplayName = "At"
            .Description = "Schedule commands and programs to run on a computer at a specified time and date"
            .Switch = "At"
            .IsCommandRoot = True
            .ExecuteOnDBLClick = True
            ' Building At runs At_Add, At_Delete and At_Show, which together advance
            ' globalNextSyntaxPosition_ by 5 before Net and the later entries are built.
            .SubCommandsCollection = At.InitializeAtData
            .SyntaxPosition = CurrentSyntaxPosition
        End With
        ' Each entry is stored by its own Index, which equals the running index, so slot order
        ' matches the order of the blocks.
        myCommandItemCollection_.Item(objCommandItem.Index) = objCommandItem

        objCommandItem = Functions.InitializeMyCommandItem
        index += 1
        With objCommandItem
            .Index = index
            .DisplayName = "Net"
            .Switch = "Net"
            .IsCommandRoot = True
            ' Net's builder runs right after At's, with no reset between them, so it starts from
            ' the counter value At's builders left rather than from 1. Net also sets no
            ' Description or ExecuteOnDBLClick, so both keep their defaults.
            .SubCommandsCollection = ProcessAndServices_Net.InitializeProcessAndServicesNetData
            .SyntaxPosition = CurrentSyntaxPosition
        End With
        myCommandItemCollection_.Item(objCommandItem.Index) = objCommandItem


        objCommandItem = Functions.InitializeMyCommandItem
        index += 1
        With objCommandItem
            .Index = index
            .DisplayName = "Shutdown"
            .Description = "Shut down or restart local or remote computers"
            .Switch = "Shutdown"
            .IsCommandRoot = True
            .ExecuteOnDBLClick = True
            ' Shutdown, System info, Task kill and Task list are also built without a reset. Each
            ' receives the counter as the previous builder left it.
            .SubCommandsCollection = Shutdown.InitializeShutDownData
            .SyntaxPosition = CurrentSyntaxPosition
        End With
        myCommandItemCollection_.Item(objCommandItem.Index) = objCommandItem

        objCommandItem = Functions.InitializeMyCommandItem
        index += 1
        With objCommandItem
            .Index = index
            .DisplayName = "System info"
            .Description = "Display detailed configuration information about a computer and its operating system, including operating system configuration, security information, product ID, and hardware properties (such as RAM, disk space, and network cards)"
            .Switch = "Systeminfo"
            .IsCommandRoot = True
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = SystemInfo.InitializeSystemInfoData
            .SyntaxPosition = CurrentSyntaxPosition
        End With
        myCommandItemCollection_.Item(objCommandItem.Index) = objCommandItem

        objCommandItem = Functions.InitializeMyCommandItem
        index += 1
        With objCommandItem
            .Index = index
            .DisplayName = "Task kill"
            .Description = "End one or more tasks or processes"
            .Switch = "Taskkill"
            .IsCommandRoot = True
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = TaskKill.InitializeTaskKillData
            .SyntaxPosition = CurrentSyntaxPosition
        End With
        myCommandItemCollection_.Item(objCommandItem.Index) = objCommandItem

        objCommandItem = Functions.InitializeMyCommandItem
        index += 1
        With objCommandItem
            .Index = index
            .DisplayName = "Task list"
            .Description = "Display a list of currently running processes on the local computer or on a remote computer"
            .Switch = "Tasklist"
            .ExecuteOnDBLClick = True
            .IsCommandRoot = True
            .SubCommandsCollection = TaskList.InitializeTaskListData
            .SyntaxPosition = CurrentSyntaxPosition
        End With
        myCommandItemCollection_.Item(objCommandItem.Index) = objCommandItem

        objCommandItem = Functions.InitializeMyCommandItem
        index += 1
        ' Resets the shared counter to the root position before each remaining subtree, so each
        ' one starts from 1 whatever earlier builders left behind.
        globalNextSyntaxPosition_ = CurrentSyntaxPosition
        With objCommandItem
            .Index = index
            .DisplayName = "Service controller"
            .FullName = "Communicate with the Service Controller and installed services"
            .Switch = "Sc"
            .IsCommandRoot = True
            .IsProCommand = True
            ' Sc is the only entry in this list flagged IsProCommand. Like the two entries after
            ' it, it sets FullName instead of Description.
            .SubCommandsCollection = ServiceController.InitializeServiceControllerData
            .SyntaxPosition = CurrentSyntaxPosition
        End With
        myCommandItemCollection_.Item(objCommandItem.Index) = objCommandItem

        objCommandItem = Functions.InitializeMyCommandItem
        index += 1
        globalNextSyntaxPosition_ = CurrentSyntaxPosition
        With objCommandItem
            .Index = index
            .DisplayName = "Schedule tasks"
            .FullName = "Schedule commands and programs to run periodically or at a specific time, view or modify scheduled tasks"
            .Switch = "Schtasks"
            .IsCommandRoot = True
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = ScheduleTasks.InitializeScheduleTasksData
            .SyntaxPosition = CurrentSyntaxPosition
        End With
        myCommandItemCollection_.Item(objCommandItem.Index) = objCommandItem

        objCommandItem = Functions.InitializeMyCommandItem
        index += 1
        globalNextSyntaxPosition_ = CurrentSyntaxPosition
        With objCommandItem
            .Index = index
            .DisplayName = "Set X"
            .FullName = "Create or modify environment variables in the user or system environment"
            .Switch = "Setx"
            .IsCommandRoot = True
            .SubCommandsCollection = SetX.InitializeSetXData
            .SyntaxPosition = CurrentSyntaxPosition
        End With
        myCommandItemCollection_.Item(objCommandItem.Index) = objCommandItem

        objCommandItem = Functions.InitializeMyCommandItem
        index += 1
        ' No builder call follows this reset, because this entry gets no sub-command list. It only
        ' leaves the shared counter at 1 when the function finishes.
        globalNextSyntaxPosition_ = CurrentSyntaxPosition
        With objCommandItem
            .Index = index
            .DisplayName = "services"
            .Description = "Start, stop, and configure Windows services."
            .Switch = "services.msc"
            .ExecuteOnDBLClick = True
            .IsCommandRoot = True
            .IsGUITool = True
            ' With no SubCommandsCollection, this root has nothing beneath it, and its switch is
            ' the snap-in file itself.
            .SyntaxPosition = CurrentSyntaxPosition
        End With
        myCommandItemCollection_.Item(objCommandItem.Index) = objCommandItem
        

        ' index is 9 here, so Preserve keeps all ten slots. It only trims if entries are removed.
        ReDim Preserve myCommandItemCollection_.Item(index)
        ' Count is taken from the final index rather than written as a literal, giving 10 here.
        myCommandItemCollection_.Count = index + 1

        ' This is assigned last, so the field receives the complete ten-entry list with Count
        ' already set.
        ProcessAndServicesVirtualListviewTrEE_ = myCommandItemCollection_

    End Function

End Module
