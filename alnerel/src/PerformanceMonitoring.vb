''' <summary>
''' Builds the root level of a command tree for performance and event tools. One function fills a
''' MyCommandItemCollection with nineteen root entries, each with a display name, a longer full
''' name, the command text in Switch and flags for how it is launched. Entries with options get
''' their child collection from another module's initializer, such as Relog.InitializeRelogData,
''' called while the entry is built. Before each entry the shared globalNextSyntaxPosition_ is reset
''' to the root position. The shown Relog initializer reads and advances that global to number its
''' own items, so the reset makes every child list start numbering from the same base.
''' </summary>
Module PerformanceMonitoring


    ''' <summary>
    ''' Returns a new collection on each call; nothing is cached, so every call also re-runs each
    ''' child initializer it invokes and leaves globalNextSyntaxPosition_ wherever the last child
    ''' initializer left it.
    ''' </summary>
    Public Function InitializePerformanceMonitoringVirtualListviewTrEE_Items() As MyCommandItemCollection
        Dim newCommandItemCollection As New MyCommandItemCollection
        ' At the root only the selected entry's data is extracted; the Relog option list sets this
        ' flag to False instead.
        newCommandItemCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 means no entry is selected yet; valid indexes start at 0.
        newCommandItemCollection.CurrentlySelectedItemIndex = -1
        ' counterIndex starts at -1 and is incremented before each entry is added, so the first
        ' entry lands at index 0 and counterIndex always names the last slot filled.
        Dim counterIndex As Integer = -1
        With newCommandItemCollection
            ' All root entries share SyntaxPosition 1. Child initializers work from the global
            ' seeded with this value; Relog, for example, raises the global to 2 and numbers its
            ' options from 3 upwards.
            Dim rootSyntaxPosition As Integer = 1

            'Event create
            counterIndex += 1
            ' The reset must come before the child initializer call below. Without it, Event
            ' query's options would be numbered from whatever Event create's initializer left in
            ' the global rather than from 1.
            globalNextSyntaxPosition_ = rootSyntaxPosition
            ' ReDim Preserve grows the array to counterIndex + 1 elements while keeping the
            ' entries already built; the array grows by one per entry, so a new root item needs
            ' the increment, the ReDim and the field assignments repeated in this order.
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex).DisplayName = "Event create"
            .Item(counterIndex).FullName = "create a custom event in a specific event log"
            .Item(counterIndex).SyntaxPosition = rootSyntaxPosition
            .Item(counterIndex).Switch = "Eventcreate"
            ' Index mirrors the array position, so an item records where it sits in Item.
            .Item(counterIndex).Index = counterIndex
            ' IsCommandRoot is True on all nineteen entries at this level; the Relog options do
            ' not set it explicitly.
            .Item(counterIndex).IsCommandRoot = True
            ' The child collection is built at the moment the entry is created, so its syntax
            ' numbering depends on the reset just above.
            .Item(counterIndex).SubCommandsCollection = EventCreate.InitializeEventCreateData()

            'Event query
            counterIndex += 1
            globalNextSyntaxPosition_ = rootSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex).DisplayName = "Event query"
            .Item(counterIndex).FullName = "List events and event properties from one or more event logs"
            .Item(counterIndex).SyntaxPosition = rootSyntaxPosition
            .Item(counterIndex).Switch = "Eventquery.vbs"
            .Item(counterIndex).Index = counterIndex
            .Item(counterIndex).IsCommandRoot = True
            ' Event query, Log manager and Net statistics are the only entries that set
            ' ExecuteOnDBLClick and also have a child option list.
            .Item(counterIndex).ExecuteOnDBLClick = True
            .Item(counterIndex).SubCommandsCollection = EventQuery.InitializeEventQueryData()

            'Event triggers
            counterIndex += 1
            globalNextSyntaxPosition_ = rootSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex).DisplayName = "Event triggers"
            .Item(counterIndex).FullName = "Display and configure event triggers on local or remote machines"
            .Item(counterIndex).SyntaxPosition = rootSyntaxPosition
            .Item(counterIndex).Switch = "Eventtriggers"
            .Item(counterIndex).Index = counterIndex
            .Item(counterIndex).IsCommandRoot = True
            .Item(counterIndex).SubCommandsCollection = EventTriggers.InitializeEventTriggersData()

            'Load counter
            counterIndex += 1
            globalNextSyntaxPosition_ = rootSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex).DisplayName = "Load counter"
            .Item(counterIndex).FullName = "Register new Performance counter names and Explain text for a service or device driver, and save and restore counter settings and Explain text"
            .Item(counterIndex).SyntaxPosition = rootSyntaxPosition
            .Item(counterIndex).Switch = "Lodctr"
            .Item(counterIndex).Index = counterIndex
            .Item(counterIndex).IsCommandRoot = True
            .Item(counterIndex).SubCommandsCollection = LodCounter.InitializeLodCounterData()

            'Log manager
            counterIndex += 1
            globalNextSyntaxPosition_ = rootSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex).DisplayName = "Log manager"
            .Item(counterIndex).FullName = "Manage and schedule performance counter and event trace log collections on local and remote systems"
            .Item(counterIndex).SyntaxPosition = rootSyntaxPosition
            .Item(counterIndex).Switch = "Logman"
            .Item(counterIndex).Index = counterIndex
            .Item(counterIndex).IsCommandRoot = True
            .Item(counterIndex).ExecuteOnDBLClick = True
            .Item(counterIndex).SubCommandsCollection = LogMan.InitializeLogManData()

            'Net statistics
            counterIndex += 1
            globalNextSyntaxPosition_ = rootSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex).DisplayName = "Net statistics"
            .Item(counterIndex).FullName = "Display the statistics log for the local Workstation or Server service, or the running services for which statistics are available"
            .Item(counterIndex).SyntaxPosition = rootSyntaxPosition
            ' Switch can hold more than one word, as here, so it is command text rather than
            ' always a single program name.
            .Item(counterIndex).Switch = "Net statistics"
            .Item(counterIndex).Index = counterIndex
            .Item(counterIndex).IsCommandRoot = True
            .Item(counterIndex).ExecuteOnDBLClick = True
            .Item(counterIndex).SubCommandsCollection = Net_Statistics.InitializeNetStatisticsData()

            'perf monitor
            counterIndex += 1
            globalNextSyntaxPosition_ = rootSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex).DisplayName = "perf monitor"
            .Item(counterIndex).FullName = "reliability and performance monitor"
            ' Only perf monitor, WMIC and Ext counter list carry a Description in addition to
            ' FullName.
            .Item(counterIndex).Description = "Diagnose reliability and performance issues and collect performance data."
            .Item(counterIndex).Switch = "Perfmon.msc"
            .Item(counterIndex).SyntaxPosition = rootSyntaxPosition
            .Item(counterIndex).Index = counterIndex
            ' All five entries with IsGUITool set (perf monitor, Ext counter list, Global flags,
            ' Process Viewer, audit policy) also set ExecuteOnDBLClick and have no
            ' SubCommandsCollection; their Switch holds the tool's file or command name.
            .Item(counterIndex).IsGUITool = True
            .Item(counterIndex).IsCommandRoot = True
            .Item(counterIndex).ExecuteOnDBLClick = True

            'Re-log
            counterIndex += 1
            globalNextSyntaxPosition_ = rootSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex).DisplayName = "Re-log"
            .Item(counterIndex).FullName = "Extract performance counters from performance counter logs into other formats"
            .Item(counterIndex).SyntaxPosition = rootSyntaxPosition
            .Item(counterIndex).Switch = "Relog"
            .Item(counterIndex).Index = counterIndex
            .Item(counterIndex).IsCommandRoot = True
            ' Relog's initializer increments the global from 1 to 2, takes 2 as its base and
            ' numbers its thirteen options 3 through 15.
            .Item(counterIndex).SubCommandsCollection = Relog.InitializeRelogData()

            'Trace report
            counterIndex += 1
            globalNextSyntaxPosition_ = rootSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex).DisplayName = "Trace report"
            .Item(counterIndex).FullName = "Process event trace logs or real-time data from instrumented event trace providers and generate trace analysis reports and CSV (comma-delimited) files"
            .Item(counterIndex).SyntaxPosition = rootSyntaxPosition
            .Item(counterIndex).Switch = "Tracerpt"
            .Item(counterIndex).Index = counterIndex
            .Item(counterIndex).IsCommandRoot = True
            .Item(counterIndex).SubCommandsCollection = Tracerpt.InitializeTracerptData()

            'Trace route
            counterIndex += 1
            globalNextSyntaxPosition_ = rootSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex).DisplayName = "Trace route"
            .Item(counterIndex).FullName = "Determines the network path taken to a destination"
            .Item(counterIndex).SyntaxPosition = rootSyntaxPosition
            .Item(counterIndex).Switch = "Tracert"
            .Item(counterIndex).Index = counterIndex
            .Item(counterIndex).IsCommandRoot = True
            .Item(counterIndex).SubCommandsCollection = TraceRoute.InitializeTraceRouteData()

            'Type perf
            counterIndex += 1
            globalNextSyntaxPosition_ = rootSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex).DisplayName = "Type perf"
            .Item(counterIndex).FullName = "Write performance counter data to the command window, or to a supported log file format"
            .Item(counterIndex).SyntaxPosition = rootSyntaxPosition
            .Item(counterIndex).Switch = "Typeperf"
            .Item(counterIndex).Index = counterIndex
            .Item(counterIndex).IsCommandRoot = True
            .Item(counterIndex).SubCommandsCollection = Typeperf.InitializeTypeperfData()

            'Unload counter
            counterIndex += 1
            globalNextSyntaxPosition_ = rootSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex).DisplayName = "Unload counter"
            .Item(counterIndex).FullName = "Remove Performance counter names and Explain text for a service or device driver from the system registry"
            .Item(counterIndex).SyntaxPosition = rootSyntaxPosition
            .Item(counterIndex).Switch = "Unlodctr"
            .Item(counterIndex).Index = counterIndex
            .Item(counterIndex).IsCommandRoot = True
            .Item(counterIndex).SubCommandsCollection = Unlodctr.InitializeUnlodctrData()

            'WMIC
            counterIndex += 1
            globalNextSyntaxPosition_ = rootSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex).DisplayName = "WMIC"
            .Item(counterIndex).FullName = "Windows Management Instrumentation (WMI) Command-line tool"
            .Item(counterIndex).Description = "The Windows Management Instrumentation Command-line (WMIC) is a command-line and scripting interface that simplifies the use of Windows Management Instrumentation (WMI) and systems managed through WMI"
            .Item(counterIndex).SyntaxPosition = rootSyntaxPosition
            .Item(counterIndex).Index = counterIndex
            .Item(counterIndex).IsCommandRoot = True
            .Item(counterIndex).SubCommandsCollection = WMIC.InitializeWMICData()

            'Ext counter list
            counterIndex += 1
            globalNextSyntaxPosition_ = rootSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex).DisplayName = "Ext counter list"
            .Item(counterIndex).FullName = "Extensible Performance Counter List"
            .Item(counterIndex).Description = "Lists all services and applications that provide registry-based performance counters on local and remote systems"
            .Item(counterIndex).SyntaxPosition = rootSyntaxPosition
            .Item(counterIndex).Switch = "Exctrlst.exe"
            .Item(counterIndex).Index = counterIndex
            .Item(counterIndex).IsGUITool = True
            .Item(counterIndex).IsCommandRoot = True
            .Item(counterIndex).ExecuteOnDBLClick = True

            'Global flags
            counterIndex += 1
            globalNextSyntaxPosition_ = rootSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex).DisplayName = "Global flags"
            .Item(counterIndex).FullName = "Global Flags Editor (with Page Heap Verification) - enable or disable advanced internal system diagnostics and troubleshooting"
            .Item(counterIndex).SyntaxPosition = rootSyntaxPosition
            .Item(counterIndex).Switch = "Gflags.exe"
            .Item(counterIndex).Index = counterIndex
            .Item(counterIndex).IsGUITool = True
            .Item(counterIndex).IsCommandRoot = True
            .Item(counterIndex).ExecuteOnDBLClick = True

            'Health check
            counterIndex += 1
            globalNextSyntaxPosition_ = rootSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex).DisplayName = "Health check"
            .Item(counterIndex).FullName = "File Replication Service Health Check"
            .Item(counterIndex).SyntaxPosition = rootSyntaxPosition
            .Item(counterIndex).Switch = "Health_chk.cmd"
            .Item(counterIndex).Index = counterIndex
            .Item(counterIndex).IsCommandRoot = True
            .Item(counterIndex).SubCommandsCollection = HealthChk.InitializeHealthChkData()

            'Process Viewer
            counterIndex += 1
            globalNextSyntaxPosition_ = rootSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex).DisplayName = "Process Viewer"
            .Item(counterIndex).FullName = "display information about a running process, stop processes and change process priority"
            .Item(counterIndex).SyntaxPosition = rootSyntaxPosition
            .Item(counterIndex).Switch = "Pviewer.exe"
            .Item(counterIndex).Index = counterIndex
            .Item(counterIndex).IsGUITool = True
            .Item(counterIndex).IsCommandRoot = True
            .Item(counterIndex).ExecuteOnDBLClick = True

            'audit policy
            counterIndex += 1
            globalNextSyntaxPosition_ = rootSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex).DisplayName = "audit policy"
            .Item(counterIndex).FullName = "Display information about and perform functions to manipulate audit policies"
            .Item(counterIndex).SyntaxPosition = rootSyntaxPosition
            .Item(counterIndex).Switch = "auditpol"
            .Item(counterIndex).Index = counterIndex
            .Item(counterIndex).IsGUITool = True
            .Item(counterIndex).IsCommandRoot = True
            .Item(counterIndex).ExecuteOnDBLClick = True

            'Win event utility
            counterIndex += 1
            globalNextSyntaxPosition_ = rootSyntaxPosition
            ReDim Preserve .Item(counterIndex)
            .Item(counterIndex).DisplayName = "Win event utility"
            .Item(counterIndex).FullName = "retrieve information about event logs and publishers"
            .Item(counterIndex).SyntaxPosition = rootSyntaxPosition
            .Item(counterIndex).Switch = "Wevtutil"
            .Item(counterIndex).Index = counterIndex
            .Item(counterIndex).IsCommandRoot = True
            ' Last entry; its child initializer is the final writer of globalNextSyntaxPosition_
            ' in this function.
            .Item(counterIndex).SubCommandsCollection = WEvtUtil.InitializeWEvtUtilData()

            ' Count is not derived from the array and must be set by hand. counterIndex is the
            ' last index used, 18 after nineteen entries, so Count becomes 19; skipping this after
            ' adding an entry would leave Count out of step with the array length.
            .Count = counterIndex + 1

        End With
        ' The result is returned by assigning to the function name, so any code added after this
        ' line still runs before the function exits.
        InitializePerformanceMonitoringVirtualListviewTrEE_Items = newCommandItemCollection

    End Function
End Module
