''' <summary>
''' Builds the top level of the w32tm command tree: thirteen sub-commands, each a switch such as
''' /config or /query, and most of them carry their own nested option collection. The items are
''' alternatives, so only the selected item's data is extracted, and every entry sits at the same
''' syntax position 2. Each nested collection is built right away by calling its module's
''' initializer while this list is filled. Constructing this collection therefore constructs the
''' whole subtree beneath it. Items are written field by field straight into the grown Item array,
''' with no separate item initializer.
''' </summary>
Module W32Time
    Public Function InitializeW32TimeData() As MyCommandItemCollection


        ' True because choosing one sub-command picks between alternatives. IsEndOfBranch is left
        ' unset because most items lead to a further level.
        InitializeW32TimeData.ExtractDataOfSelectedItemOnly = True
        InitializeW32TimeData.CurrentlySelectedItemIndex = -1

        Dim myCurrentItemIndex As Integer = -1
        ' Held at 2 for every item, unlike leaf collections that increment per item. The
        ' strip-chart collection starts its own counter at 2 and increments before each item, so
        ' its options land at position 3 and later, after the sub-command switch.
        Dim mySyntaxPosition As Integer = 2

        myCurrentItemIndex = myCurrentItemIndex + 1
        ' ReDim Preserve adds one slot and keeps the earlier entries. The fields are then set
        ' directly on that new element, so any field not assigned here keeps whatever value the
        ' new slot starts with.
        ReDim Preserve InitializeW32TimeData.Item(myCurrentItemIndex)
        InitializeW32TimeData.Item(myCurrentItemIndex).DisplayName = "Config"
        InitializeW32TimeData.Item(myCurrentItemIndex).Description = "Set what sources the NTP client should synchronize from"
        InitializeW32TimeData.Item(myCurrentItemIndex).SyntaxPosition = mySyntaxPosition '2
        InitializeW32TimeData.Item(myCurrentItemIndex).Switch = "/config"
        InitializeW32TimeData.Item(myCurrentItemIndex).Index = myCurrentItemIndex
        ' ExecuteOnDBLClick is set on Config, Dump registry, Help, Monitor, Register, Re-sync,
        ' Time zone and Un-register. It is not set on Debug, NTPTE, NTTE, Query or Strip chart.
        InitializeW32TimeData.Item(myCurrentItemIndex).ExecuteOnDBLClick = True
        ' The Config module's initializer runs at this point, and the collection it returns is
        ' stored as this item's child level.
        InitializeW32TimeData.Item(myCurrentItemIndex).SubCommandsCollection = W32Time_Config.InitializeW32TimeConfigData

        myCurrentItemIndex = myCurrentItemIndex + 1
        ReDim Preserve InitializeW32TimeData.Item(myCurrentItemIndex)
        ' Debug has no Description and no double-click execution; only its child collection is
        ' attached.
        InitializeW32TimeData.Item(myCurrentItemIndex).DisplayName = "Debug"
        InitializeW32TimeData.Item(myCurrentItemIndex).SyntaxPosition = mySyntaxPosition '2
        InitializeW32TimeData.Item(myCurrentItemIndex).Switch = "/debug"
        InitializeW32TimeData.Item(myCurrentItemIndex).Index = myCurrentItemIndex
        InitializeW32TimeData.Item(myCurrentItemIndex).SubCommandsCollection = W32Time_Debug.InitializeW32TimeDebugData

        myCurrentItemIndex = myCurrentItemIndex + 1
        ReDim Preserve InitializeW32TimeData.Item(myCurrentItemIndex)
        InitializeW32TimeData.Item(myCurrentItemIndex).DisplayName = "Dump registry"
        InitializeW32TimeData.Item(myCurrentItemIndex).Description = "Display the values associated with a given registry key"
        InitializeW32TimeData.Item(myCurrentItemIndex).SyntaxPosition = mySyntaxPosition '2
        InitializeW32TimeData.Item(myCurrentItemIndex).Switch = "/dumpreg"
        InitializeW32TimeData.Item(myCurrentItemIndex).Index = myCurrentItemIndex
        InitializeW32TimeData.Item(myCurrentItemIndex).ExecuteOnDBLClick = True
        InitializeW32TimeData.Item(myCurrentItemIndex).SubCommandsCollection = W32Time_DumpReg.InitializeW32TimeDumpRegData

        myCurrentItemIndex = myCurrentItemIndex + 1
        ReDim Preserve InitializeW32TimeData.Item(myCurrentItemIndex)
        ' Help sits at index 3, between Dump registry and Monitor, rather than last as in the
        ' append list. It has no child collection.
        InitializeW32TimeData.Item(myCurrentItemIndex).DisplayName = "Help"
        InitializeW32TimeData.Item(myCurrentItemIndex).SyntaxPosition = mySyntaxPosition '2
        InitializeW32TimeData.Item(myCurrentItemIndex).Switch = "/?"
        InitializeW32TimeData.Item(myCurrentItemIndex).Index = myCurrentItemIndex
        InitializeW32TimeData.Item(myCurrentItemIndex).ExecuteOnDBLClick = True

        myCurrentItemIndex = myCurrentItemIndex + 1
        ReDim Preserve InitializeW32TimeData.Item(myCurrentItemIndex)
        InitializeW32TimeData.Item(myCurrentItemIndex).DisplayName = "Monitor"
        InitializeW32TimeData.Item(myCurrentItemIndex).Description = "Monitor a list of computers"
        InitializeW32TimeData.Item(myCurrentItemIndex).SyntaxPosition = mySyntaxPosition '2
        InitializeW32TimeData.Item(myCurrentItemIndex).Switch = "/monitor"
        InitializeW32TimeData.Item(myCurrentItemIndex).Index = myCurrentItemIndex
        InitializeW32TimeData.Item(myCurrentItemIndex).ExecuteOnDBLClick = True
        InitializeW32TimeData.Item(myCurrentItemIndex).SubCommandsCollection = W32Time_Monitor.InitializeW32TimeMonitorData

        myCurrentItemIndex = myCurrentItemIndex + 1
        ReDim Preserve InitializeW32TimeData.Item(myCurrentItemIndex)
        InitializeW32TimeData.Item(myCurrentItemIndex).DisplayName = "NTPTE"
        ' NTPTE and NTTE are the only items that set FullName as well as the short DisplayName.
        InitializeW32TimeData.Item(myCurrentItemIndex).FullName = "NTP time epoch"
        InitializeW32TimeData.Item(myCurrentItemIndex).Description = "Convert an NTP time into a readable format"
        InitializeW32TimeData.Item(myCurrentItemIndex).SyntaxPosition = mySyntaxPosition '2
        InitializeW32TimeData.Item(myCurrentItemIndex).Switch = "/ntpte"
        InitializeW32TimeData.Item(myCurrentItemIndex).Index = myCurrentItemIndex
        InitializeW32TimeData.Item(myCurrentItemIndex).SubCommandsCollection = W32Time_NTPTE.InitializeW32TimeNTPTEData

        myCurrentItemIndex = myCurrentItemIndex + 1
        ReDim Preserve InitializeW32TimeData.Item(myCurrentItemIndex)
        InitializeW32TimeData.Item(myCurrentItemIndex).DisplayName = "NTTE"
        InitializeW32TimeData.Item(myCurrentItemIndex).FullName = "NT time epoch"
        InitializeW32TimeData.Item(myCurrentItemIndex).Description = "Convert a NT system time into a readable format"
        InitializeW32TimeData.Item(myCurrentItemIndex).SyntaxPosition = mySyntaxPosition '2
        InitializeW32TimeData.Item(myCurrentItemIndex).Switch = "/ntte"
        InitializeW32TimeData.Item(myCurrentItemIndex).Index = myCurrentItemIndex
        InitializeW32TimeData.Item(myCurrentItemIndex).SubCommandsCollection = W32Time_NTTE.InitializeW32TimeNTTEData

        myCurrentItemIndex = myCurrentItemIndex + 1
        ReDim Preserve InitializeW32TimeData.Item(myCurrentItemIndex)
        InitializeW32TimeData.Item(myCurrentItemIndex).DisplayName = "Query"
        InitializeW32TimeData.Item(myCurrentItemIndex).Description = "Display configuration information"
        InitializeW32TimeData.Item(myCurrentItemIndex).SyntaxPosition = mySyntaxPosition '2
        InitializeW32TimeData.Item(myCurrentItemIndex).Switch = "/query"
        InitializeW32TimeData.Item(myCurrentItemIndex).Index = myCurrentItemIndex
        InitializeW32TimeData.Item(myCurrentItemIndex).SubCommandsCollection = W32Time_Query.InitializeW32TimeQueryData

        myCurrentItemIndex = myCurrentItemIndex + 1
        ReDim Preserve InitializeW32TimeData.Item(myCurrentItemIndex)
        ' Register, Time zone and Un-register, like Help, have no SubCommandsCollection, so no
        ' further options follow them in this tree.
        InitializeW32TimeData.Item(myCurrentItemIndex).DisplayName = "Register"
        InitializeW32TimeData.Item(myCurrentItemIndex).Description = "register to run as a service and add default configuration to the registry"
        InitializeW32TimeData.Item(myCurrentItemIndex).SyntaxPosition = mySyntaxPosition '2
        InitializeW32TimeData.Item(myCurrentItemIndex).Switch = "/register"
        InitializeW32TimeData.Item(myCurrentItemIndex).Index = myCurrentItemIndex
        InitializeW32TimeData.Item(myCurrentItemIndex).ExecuteOnDBLClick = True

        myCurrentItemIndex = myCurrentItemIndex + 1
        ReDim Preserve InitializeW32TimeData.Item(myCurrentItemIndex)
        InitializeW32TimeData.Item(myCurrentItemIndex).DisplayName = "Re-sync"
        InitializeW32TimeData.Item(myCurrentItemIndex).Description = "Tell a computer to resynchronize its clock as soon as possible, throwing out all accumulated error statistics"
        InitializeW32TimeData.Item(myCurrentItemIndex).SyntaxPosition = mySyntaxPosition '2
        InitializeW32TimeData.Item(myCurrentItemIndex).Switch = "/resync"
        InitializeW32TimeData.Item(myCurrentItemIndex).Index = myCurrentItemIndex
        InitializeW32TimeData.Item(myCurrentItemIndex).ExecuteOnDBLClick = True
        InitializeW32TimeData.Item(myCurrentItemIndex).SubCommandsCollection = W32Time_Resync.InitializeW32TimeResyncData

        myCurrentItemIndex = myCurrentItemIndex + 1
        ReDim Preserve InitializeW32TimeData.Item(myCurrentItemIndex)
        InitializeW32TimeData.Item(myCurrentItemIndex).DisplayName = "Strip chart"
        InitializeW32TimeData.Item(myCurrentItemIndex).Description = "Display a strip chart of the offset between this computer and another computer"
        InitializeW32TimeData.Item(myCurrentItemIndex).SyntaxPosition = mySyntaxPosition '2
        InitializeW32TimeData.Item(myCurrentItemIndex).Switch = "/stripchart"
        InitializeW32TimeData.Item(myCurrentItemIndex).Index = myCurrentItemIndex
        InitializeW32TimeData.Item(myCurrentItemIndex).SubCommandsCollection = W32Time_StripChart.InitializeW32TimeStripChartData

        myCurrentItemIndex = myCurrentItemIndex + 1
        ReDim Preserve InitializeW32TimeData.Item(myCurrentItemIndex)
        InitializeW32TimeData.Item(myCurrentItemIndex).DisplayName = "Time zone"
        InitializeW32TimeData.Item(myCurrentItemIndex).Description = "Display the current time zone settings"
        InitializeW32TimeData.Item(myCurrentItemIndex).SyntaxPosition = mySyntaxPosition '2
        InitializeW32TimeData.Item(myCurrentItemIndex).Switch = "/tz"
        InitializeW32TimeData.Item(myCurrentItemIndex).Index = myCurrentItemIndex
        InitializeW32TimeData.Item(myCurrentItemIndex).ExecuteOnDBLClick = True

        myCurrentItemIndex = myCurrentItemIndex + 1
        ReDim Preserve InitializeW32TimeData.Item(myCurrentItemIndex)
        InitializeW32TimeData.Item(myCurrentItemIndex).DisplayName = "Un-register"
        InitializeW32TimeData.Item(myCurrentItemIndex).Description = "Unregister service and remove all configuration information from the registry."
        InitializeW32TimeData.Item(myCurrentItemIndex).SyntaxPosition = mySyntaxPosition '2
        InitializeW32TimeData.Item(myCurrentItemIndex).Switch = "/unregister"
        InitializeW32TimeData.Item(myCurrentItemIndex).Index = myCurrentItemIndex
        InitializeW32TimeData.Item(myCurrentItemIndex).ExecuteOnDBLClick = True

        ' Count is 13 here, for indices 0 to 12. It is derived from the last index, so it stays
        ' correct only while every item goes through the same increment-and-ReDim step.
        InitializeW32TimeData.Count = myCurrentItemIndex + 1

    End Function

End Module
