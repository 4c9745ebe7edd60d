''' <summary>
''' Builds the top-level command list for the device console as twenty-two entries, each pairing a
''' display name and description with the switch word that goes into the command. The collection is
''' flagged so that only the selected entry's data is extracted, and it starts with no selection.
''' Most entries attach a sub-collection from a separate builder function, and several switches call
''' the same builder, so those commands present the same option set; help and reboot attach none.
''' Entries are added in alphabetical order of switch, and each one's index and array slot come from
''' the running counter pos.
''' </summary>
Module DeviceConsole

    Public Function InitializeDeviceConsoleData() As MyCommandItemCollection

        Dim mystruct As New MyCommandItemCollection
        ' pos starts one below the first index, so the pos += 1 before each entry gives 0 for the
        ' first; after the last entry pos is 21.
        Dim pos As Integer = -1
        ' Set True here, unlike the two leaf builders in this document, which set it False and
        ' mark their collections as end of branch.
        mystruct.ExtractDataOfSelectedItemOnly = True
        ' -1 lies below every valid slot, so no entry starts out selected.
        mystruct.CurrentlySelectedItemIndex = -1

        ' Every entry receives this same syntax position, so all twenty-two switches compete for a
        ' single position in the built command.
        Dim mygroupindex As Integer = 4

        pos += 1
        ' ReDim Preserve grows the array to pos + 1 slots while keeping earlier entries; fields
        ' are then written straight into the new slot, so any field left unassigned keeps the
        ' slot's default value.
        ReDim Preserve mystruct.Item(pos)

        mystruct.Item(pos).DisplayName = "Class filter"
        mystruct.Item(pos).Description = "modify of class filters"
        mystruct.Item(pos).SyntaxPosition = mygroupindex
        mystruct.Item(pos).Switch = "classfilter"
        ' Index is taken from pos rather than typed in, so inserting an entry anywhere in this
        ' sequence renumbers every later entry without further edits.
        mystruct.Item(pos).Index = pos
        ' Each entry calls its builder at this point, so building this list also builds every
        ' sub-list it refers to.
        mystruct.Item(pos).SubCommandsCollection = InitializeDeviceConsoleClassFilterData()

        pos += 1
        ReDim Preserve mystruct.Item(pos)

        mystruct.Item(pos).DisplayName = "Classes"
        mystruct.Item(pos).Description = "List all device setup classes"
        mystruct.Item(pos).SyntaxPosition = mygroupindex
        mystruct.Item(pos).Switch = "classes"
        mystruct.Item(pos).Index = pos
        ' Classes, help and reboot are the only entries here with ExecuteOnDBLClick set.
        mystruct.Item(pos).ExecuteOnDBLClick = True
        mystruct.Item(pos).SubCommandsCollection = InitializeDeviceConsoleClassesData()

        pos += 1
        ReDim Preserve mystruct.Item(pos)

        mystruct.Item(pos).DisplayName = "Disable"
        mystruct.Item(pos).Description = "Disable devices that match the specific hardware or instance ID"
        mystruct.Item(pos).SyntaxPosition = mygroupindex
        mystruct.Item(pos).Switch = "disable"
        mystruct.Item(pos).Index = pos
        mystruct.Item(pos).SubCommandsCollection = InitializeDeviceConsoleDisableData()

        pos += 1
        ReDim Preserve mystruct.Item(pos)

        mystruct.Item(pos).DisplayName = "Driver files"
        mystruct.Item(pos).Description = "List driver files installed for devices"
        mystruct.Item(pos).SyntaxPosition = mygroupindex
        mystruct.Item(pos).Switch = "driverfiles"
        mystruct.Item(pos).Index = pos
        mystruct.Item(pos).SubCommandsCollection = InitializeDeviceConsoleDriverFilesData()

        pos += 1
        ReDim Preserve mystruct.Item(pos)

        mystruct.Item(pos).DisplayName = "Driver nodes"
        mystruct.Item(pos).Description = "List all the driver nodes of devices"
        mystruct.Item(pos).SyntaxPosition = mygroupindex
        mystruct.Item(pos).Switch = "drivernodes"
        mystruct.Item(pos).Index = pos
        ' Driver nodes takes its options from the driver-files builder, so both commands present
        ' the same set.
        mystruct.Item(pos).SubCommandsCollection = InitializeDeviceConsoleDriverFilesData()

        pos += 1
        ReDim Preserve mystruct.Item(pos)

        mystruct.Item(pos).DisplayName = "Enable"
        mystruct.Item(pos).Description = "Enable devices that match the specific hardware or instance ID"
        mystruct.Item(pos).SyntaxPosition = mygroupindex
        mystruct.Item(pos).Switch = "enable"
        mystruct.Item(pos).Index = pos
        ' Enable, like remove and restart below, calls the disable builder.
        mystruct.Item(pos).SubCommandsCollection = InitializeDeviceConsoleDisableData()

        pos += 1
        ReDim Preserve mystruct.Item(pos)

        mystruct.Item(pos).DisplayName = "Find"
        mystruct.Item(pos).Description = "Find devices that match the specific hardware or instance ID"
        mystruct.Item(pos).SyntaxPosition = mygroupindex
        mystruct.Item(pos).Switch = "find"
        mystruct.Item(pos).Index = pos
        mystruct.Item(pos).SubCommandsCollection = InitializeDeviceConsoleFindData()

        pos += 1
        ReDim Preserve mystruct.Item(pos)

        mystruct.Item(pos).DisplayName = "Find all"
        mystruct.Item(pos).Description = "Find devices including those that are not present"
        mystruct.Item(pos).SyntaxPosition = mygroupindex
        mystruct.Item(pos).Switch = "findall"
        mystruct.Item(pos).Index = pos
        ' Find all shares the find builder with find, hwids, resources, stack and status.
        mystruct.Item(pos).SubCommandsCollection = InitializeDeviceConsoleFindData()

        pos += 1
        ReDim Preserve mystruct.Item(pos)

        ' Help sets no description and no sub-collection, so both fields hold their defaults.
        mystruct.Item(pos).DisplayName = "Help"
        mystruct.Item(pos).SyntaxPosition = mygroupindex
        mystruct.Item(pos).Switch = "help"
        mystruct.Item(pos).Index = pos
        mystruct.Item(pos).ExecuteOnDBLClick = True

        pos += 1
        ReDim Preserve mystruct.Item(pos)

        mystruct.Item(pos).DisplayName = "Hardware IDs"
        mystruct.Item(pos).Description = "List hardware ID's of devices"
        mystruct.Item(pos).SyntaxPosition = mygroupindex
        mystruct.Item(pos).Switch = "hwids"
        mystruct.Item(pos).Index = pos
        mystruct.Item(pos).SubCommandsCollection = InitializeDeviceConsoleFindData()

        pos += 1
        ReDim Preserve mystruct.Item(pos)

        mystruct.Item(pos).DisplayName = "Install"
        mystruct.Item(pos).Description = "Manually install a device"
        mystruct.Item(pos).SyntaxPosition = mygroupindex
        mystruct.Item(pos).Switch = "install"
        mystruct.Item(pos).Index = pos
        mystruct.Item(pos).SubCommandsCollection = InitializeDeviceConsoleInstallData()

        pos += 1
        ReDim Preserve mystruct.Item(pos)

        mystruct.Item(pos).DisplayName = "List class"
        mystruct.Item(pos).Description = "List all devices for a setup class"
        mystruct.Item(pos).SyntaxPosition = mygroupindex
        mystruct.Item(pos).Switch = "listclass"
        mystruct.Item(pos).Index = pos
        mystruct.Item(pos).SubCommandsCollection = InitializeDeviceConsoleListClassData()

        pos += 1
        ReDim Preserve mystruct.Item(pos)

        mystruct.Item(pos).DisplayName = "Re boot"
        mystruct.Item(pos).Description = "Reboot local machine"
        mystruct.Item(pos).SyntaxPosition = mygroupindex
        mystruct.Item(pos).Switch = "reboot"
        mystruct.Item(pos).Index = pos
        ' Reboot, like help, attaches no sub-collection.
        mystruct.Item(pos).ExecuteOnDBLClick = True

        pos += 1
        ReDim Preserve mystruct.Item(pos)

        mystruct.Item(pos).DisplayName = "Remove"
        mystruct.Item(pos).Description = "Remove devices that match the specific hardware or instance ID"
        mystruct.Item(pos).SyntaxPosition = mygroupindex
        mystruct.Item(pos).Switch = "remove"
        mystruct.Item(pos).Index = pos
        mystruct.Item(pos).SubCommandsCollection = InitializeDeviceConsoleDisableData()

        pos += 1
        ReDim Preserve mystruct.Item(pos)

        mystruct.Item(pos).DisplayName = "Re scan"
        mystruct.Item(pos).Description = "Scan for new hardware"
        mystruct.Item(pos).SyntaxPosition = mygroupindex
        mystruct.Item(pos).Switch = "rescan"
        mystruct.Item(pos).Index = pos
        ' Rescan is the only entry using the rescan builder.
        mystruct.Item(pos).SubCommandsCollection = InitializeDeviceConsoleRescanData()

        pos += 1
        ReDim Preserve mystruct.Item(pos)

        mystruct.Item(pos).DisplayName = "Resources"
        mystruct.Item(pos).Description = "List hardware resources of devices"
        mystruct.Item(pos).SyntaxPosition = mygroupindex
        mystruct.Item(pos).Switch = "resources"
        mystruct.Item(pos).Index = pos
        mystruct.Item(pos).SubCommandsCollection = InitializeDeviceConsoleFindData()

        pos += 1
        ReDim Preserve mystruct.Item(pos)

        mystruct.Item(pos).DisplayName = "Restart"
        mystruct.Item(pos).Description = "Restart devices that match the specific hardware or instance ID"
        mystruct.Item(pos).SyntaxPosition = mygroupindex
        mystruct.Item(pos).Switch = "restart"
        mystruct.Item(pos).Index = pos
        mystruct.Item(pos).SubCommandsCollection = InitializeDeviceConsoleDisableData()

        pos += 1
        ReDim Preserve mystruct.Item(pos)

        mystruct.Item(pos).DisplayName = "Set hardware ID"
        mystruct.Item(pos).Description = "Modify Hardware ID's of listed root-enumerated devices"
        mystruct.Item(pos).SyntaxPosition = mygroupindex
        mystruct.Item(pos).Switch = "sethwid"
        mystruct.Item(pos).Index = pos
        ' Set hardware ID is the only entry using its own builder.
        mystruct.Item(pos).SubCommandsCollection = InitializeDeviceConsoleSetHardwareIDData()

        pos += 1
        ReDim Preserve mystruct.Item(pos)

        mystruct.Item(pos).DisplayName = "Stack"
        mystruct.Item(pos).Description = "List expected driver stack of devices"
        mystruct.Item(pos).SyntaxPosition = mygroupindex
        mystruct.Item(pos).Switch = "stack"
        mystruct.Item(pos).Index = pos
        mystruct.Item(pos).SubCommandsCollection = InitializeDeviceConsoleFindData()

        pos += 1
        ReDim Preserve mystruct.Item(pos)

        mystruct.Item(pos).DisplayName = "Status"
        mystruct.Item(pos).Description = "List running status of devices"
        mystruct.Item(pos).SyntaxPosition = mygroupindex
        mystruct.Item(pos).Switch = "status"
        mystruct.Item(pos).Index = pos
        mystruct.Item(pos).SubCommandsCollection = InitializeDeviceConsoleFindData()

        pos += 1
        ReDim Preserve mystruct.Item(pos)

        mystruct.Item(pos).DisplayName = "Update"
        mystruct.Item(pos).Description = "Manually update a device"
        mystruct.Item(pos).SyntaxPosition = mygroupindex
        mystruct.Item(pos).Switch = "update"
        mystruct.Item(pos).Index = pos
        mystruct.Item(pos).SubCommandsCollection = InitializeDeviceConsoleInstallData()

        pos += 1
        ReDim Preserve mystruct.Item(pos)

        mystruct.Item(pos).DisplayName = "Update (NI)"
        mystruct.Item(pos).Description = "Manually update a device (non interactive)"
        mystruct.Item(pos).SyntaxPosition = mygroupindex
        mystruct.Item(pos).Switch = "updateni"
        mystruct.Item(pos).Index = pos
        ' Update and updateni both call the install builder, the same one used by install.
        mystruct.Item(pos).SubCommandsCollection = InitializeDeviceConsoleInstallData()

        ' Count is derived once from the final pos instead of being kept up to date as entries are
        ' added, so it must stay the last step; here 21 + 1 gives 22.
        mystruct.Count = pos + 1
        ' Assigning to the function name sets the value the function returns.
        InitializeDeviceConsoleData = mystruct

    End Function


End Module
