''' <summary>
''' Builds the top-level power configuration list, one MyCommandItemCollection entry per block, each
''' pairing a display name and description with a command-line switch. Entries that run as they
''' stand are flagged for double-click. Entries with further options get a sub-option table from a
''' separate Initialize…Data builder, called as the list is built. The item array grows by one slot
''' per block, and the running counter i is the only state linking slot position, the Index field
''' and the final Count.
''' </summary>
Module PowerConfig

        ''' <summary>
        ''' Builds the top-level list of power configuration switches. Entries appear in the order
        ''' of the blocks below. Each block adds one slot, so Count ends up equal to the number of
        ''' blocks (26 here).
        ''' </summary>
        Public Function InitializePowerConfigData() As MyCommandItemCollection
        ' The With block works on the function's implicit return variable, so every member set
        ' below lands in the value handed back at End Function without an explicit Return.
        With InitializePowerConfigData

            ' Starts at -1 so the first increment lands on slot 0. After each block, i is the last
            ' filled slot.
            Dim i As Integer = -1

            ' The Unlodctr and AddFile option tables set this False and mark themselves
            ' IsEndOfBranch. This top-level list sets it True and leaves IsEndOfBranch unset.
            .ExtractDataOfSelectedItemOnly = True
            ' -1 means nothing is selected yet, because valid slots run from 0 to Count - 1.
            .CurrentlySelectedItemIndex = -1

            ' Every entry in this table gets syntax position 3. Unlike the sub-option tables, this
            ' value is never incremented.
            Dim myConst_SyntaxPositionValue As Integer = 3

            '1
            i += 1
            ' ReDim Preserve keeps the earlier entries while adding one slot. Index is then set to
            ' the same slot number, so Index always equals array position and blocks can be moved
            ' or inserted without renumbering.
            ReDim Preserve .Item(i)
            ' Fields are set directly on the new slot rather than through InitializeMyCommandItem,
            ' as the option tables do. Any field a block does not assign keeps whatever value the
            ' new slot starts with.
            .Item(i).DisplayName = "Aliases"
            .Item(i).Description = "Aliases"
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            .Item(i).Switch = "-aliases"
            .Item(i).Index = i
            ' Entries 1, 2, 14, 17, 18, 21 and 22 set ExecuteOnDBLClick and assign no
            ' SubCommandsCollection, so they carry only their switch.
            .Item(i).ExecuteOnDBLClick = True

            '2
            i += 1
            ' For this second block i moves from 0 to 1, so the array grows from one slot to two
            ' and the entry sits at slot 1 with Index 1.
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Avail sleep states"
            .Item(i).Description = "Query the sleep states available on the system"
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            .Item(i).Switch = "-availablesleepstates"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True

            '3
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Battery alarm"
            .Item(i).Description = "Display or configure a battery alarm"
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            .Item(i).Switch = "-batteryalarm"
            .Item(i).Index = i
            ' Each sub-option table is built here, at the moment this top-level list is built.
            .Item(i).SubCommandsCollection = PowerConfig_BatteryAlarm.InitializePowerConfigBatteryAlarmData

            '4
            i += 1
            ' For the fourth block i moves from 2 to 3, so the entry is stored in slot 3 and its
            ' Index is 3.
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Change name"
            .Item(i).Description = "Modify the name of a power scheme and optionally it's description."
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            .Item(i).Switch = "-changename"
            .Item(i).Index = i
            ' The table returned by the builder is stored on the entry itself, so each top-level
            ' entry carries its own reference to its options.
            .Item(i).SubCommandsCollection = PowerConfig_ChangeName.InitializePowerConfigChangeNameData

            '5
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Change setting"
            .Item(i).Description = "Modify a setting value in the current power scheme"
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            .Item(i).Switch = "-change"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = PowerConfig_ChangeSetting.InitializePowerConfigChangeSettingData

            '6
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Create scheme"
            .Item(i).Description = "Create a power scheme with the specified name"
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            .Item(i).Switch = "-create"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = PowerConfig_CreateScheme.InitializePowerConfigCreateSchemeData

            '7
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Delete setting"
            .Item(i).Description = "Delete a power setting"
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            .Item(i).Switch = "-deletesetting"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = PowerConfig_DeleteSetting.InitializePowerConfigDeleteSettingData

            '8
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Delete scheme"
            .Item(i).Description = "Delete a power Scheme"
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            .Item(i).Switch = "-delete"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = PowerConfig_DeleteScheme.InitializePowerConfigDeleteSchemeData

            '9
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Device"
            .Item(i).Description = "change wake setting or query Device settings"
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            ' No Switch is assigned for this entry, only a sub-option table. The Get entry (12)
            ' and the Set entry (20) follow the same pattern.
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = PowerConfig_Device.InitializePowerConfigDeviceData

            '10
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Duplicate scheme"
            .Item(i).Description = "Duplicate a power scheme"
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            .Item(i).Switch = "-duplicatescheme"
            .Item(i).Index = i
            ' Entries 3 to 13, 15, 16 and 20 attach a sub-option table but do not set
            ' ExecuteOnDBLClick, so that flag keeps its starting value.
            .Item(i).SubCommandsCollection = PowerConfig_DuplicateScheme.InitializePowerConfigDuplicateSchemeData


            '11
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Export"
            .Item(i).Description = "Export a power scheme"
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            .Item(i).Switch = "-export"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = PowerConfig_Export.InitializePowerConfigExportData


            '12
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Get"
            .Item(i).Description = "Get the active scheme or security descriptor of a power scheme"
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            ' Like Device, this entry assigns no Switch, so whatever it contributes comes from its
            ' sub-option table.
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = PowerConfig_Get.InitializePowerConfigGetData

            '13
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Global power flag"
            .Item(i).Description = "Turn one of the global power flags on/off"
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            .Item(i).Switch = "-globalpowerflag"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = PowerConfig_GlobalPwrFlag.InitializePowerConfigGlobalPwrFlagData


            '14
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Help"
            ' Help is the only entry in this list that assigns no Description.
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            .Item(i).Switch = "-?"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True

            '15
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Hibernation"
            .Item(i).Description = "Enable or Disable the hibernate feature"
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            .Item(i).Switch = "-hibernate"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = PowerConfig_Hibernation.InitializePowerConfigHibernationData


            '16
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Import"
            .Item(i).Description = "Import all power settings from a file"
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            .Item(i).Switch = "-import"
            .Item(i).Index = i
            ' Import calls the same builder as Export, so both entries get their options from one
            ' table definition. A change to that builder affects both.
            .Item(i).SubCommandsCollection = PowerConfig_Export.InitializePowerConfigExportData


            '17
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Last wake info"
            .Item(i).Description = "Report information about what woke the system from the last sleep transition"
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            .Item(i).Switch = "-lastwake"
            .Item(i).Index = i
            ' Last wake info has no sub-option table and runs on double-click, like the other
            ' report-only entries.
            .Item(i).ExecuteOnDBLClick = True

            '18
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "List schemes"
            .Item(i).Description = "List all power schemes in the current user's environment"
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            .Item(i).Switch = "-list"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True


            '19
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Query"
            .Item(i).Description = "Display the contents of the specified power scheme"
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            .Item(i).Switch = "-query"
            .Item(i).Index = i
            ' This entry both runs on double-click and carries a sub-option table. Entries 23 to
            ' 26 do the same.
            .Item(i).ExecuteOnDBLClick = True
            ' Setting ExecuteOnDBLClick alongside a SubCommandsCollection lets this entry run as
            ' it stands as well as offer options.
            .Item(i).SubCommandsCollection = PowerConfig_Query.InitializePowerConfigQueryData

            '20
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Set"
            .Item(i).Description = "Set the active scheme, AC and DC value indexes and security descriptors"
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            .Item(i).Index = i
            ' The Set entry has no Switch of its own, so its sub-option table supplies the command
            ' text.
            .Item(i).SubCommandsCollection = PowerConfig_Set.InitializePowerConfigSetData

            '21
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Wake timers"
            .Item(i).Description = "Enumerate active wake timers"
            ' From entry 21 on, Switch is assigned before SyntaxPosition. Each line sets a
            ' separate field, so the order within a block has no effect.
            .Item(i).Switch = "-waketimers"
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True

            '22
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Requests"
            .Item(i).Description = "Enumerate application and driver Power Requests"
            .Item(i).Switch = "-requests"
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True

            '23
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Requests override"
            .Item(i).Description = "Set a Power Request override for a particular Process, Service, or Driver"
            .Item(i).Switch = "-requestsoverride"
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            ' Entries 23 to 26 combine double-click execution with a sub-option table, the same
            ' pattern as Query.
            .Item(i).SubCommandsCollection = PowerConfig_RequestsOverride.InitializePowerConfigRequestsOverrideData

            '24
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Energy"
            .Item(i).Description = "Analyze the system for common energy-efficiency and battery life problems"
            .Item(i).Switch = "-energy"
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).SubCommandsCollection = PowerConfig_Energy.InitializePowerConfigEnergyData

            '25
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Battery report"
            .Item(i).Description = "Generate a report of battery usage"
            .Item(i).Switch = "-batteryreport"
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            ' The Battery report table comes from PowerConfig_BatteryReport's builder, which is
            ' called again for the next entry.
            .Item(i).SubCommandsCollection = PowerConfig_BatteryReport.InitializePowerConfigBatteryReportData

            '26
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Sleep study"
            .Item(i).Description = "Generate a diagnostic connected standby report"
            .Item(i).Switch = "-sleepstudy"
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            ' Sleep study calls the same builder as Battery report. Both entries therefore get
            ' options built from one definition, and a change to that builder changes both.
            .Item(i).SubCommandsCollection = PowerConfig_BatteryReport.InitializePowerConfigBatteryReportData

            ' Count is derived from i, so adding or removing a block needs no change here. With 26
            ' blocks, i ends at 25 and Count is 26.
            .Count = i + 1

        End With

    End Function

End Module
