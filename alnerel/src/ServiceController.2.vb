''' <summary>
''' Assembles a fixed table of 32 service commands, from query through Help, as alternatives for one
''' slot of the command line. Each entry gets a label, a switch token, a description, the shared
''' syntax position, and a sub-option collection built by a separate initializer module. The shared
''' counter globalNextSyntaxPosition_ is read once to fix the slot, then written back to that slot
''' before every entry, so each initializer call starts from the same value. Each entry follows the
''' same steps: advance the index, reset the counter, grow the array, fill the fields. Count is
''' written by hand at the end, so it matches the array length only while every entry follows that
''' pattern.
''' </summary>
Module ServiceController

    ''' <summary>
    ''' Builds the top-level command list. All entries sit at one syntax position, so they are
    ''' alternatives for a single slot, and each carries its own sub-option list. The function also
    ''' changes globalNextSyntaxPosition_ as a side effect: it is left at its entry value plus 2.
    ''' </summary>
    Public Function InitializeServiceControllerData() As MyCommandItemCollection
        ' A new collection is created on every call, and every initializer below is called again,
        ' so two calls give two separately built lists; nothing is kept between calls.
        Dim retval As New MyCommandItemCollection
        ' Every entry shares one syntax position, so only one of them can stand in the command.
        ' The collection is flagged to extract the selected item only.
        retval.ExtractDataOfSelectedItemOnly = True
        ' -1 is outside the 0-based range of entries, so no entry is selected until one is picked.
        retval.CurrentlySelectedItemIndex = -1

        ' This starts at -1 so that the first increment yields index 0.
        Dim LocalIndex As Integer = -1
        ' This is read from the shared counter once, before any entry is added, so every top-level
        ' entry gets the same syntax position. For example, if the counter is 5 on entry, every
        ' command here gets position 7.
        Dim SynPos As Integer = globalNextSyntaxPosition_ + 2


        ' The shared counter is reset before each entry. Whatever an earlier entry's sub-option
        ' initializer did to it is therefore not carried into the next entry, and every sub-option
        ' list starts from the same base. In any entry added later, keep this assignment ahead of
        ' the SubCommandsCollection call.
        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ' The array grows by one element per entry and keeps the earlier entries. After this line
        ' LocalIndex is always the last valid index.
        ReDim Preserve retval.Item(LocalIndex)
        ' DisplayName and Switch are set separately and need not match. Here both are query, but
        ' later entries differ, such as the label configuration with the switch config.
        retval.Item(LocalIndex).DisplayName = "query"
        ' FullName is set to an empty string here rather than left unset. Entries such as queryex,
        ' privileges, qc and qdescription give it a longer wording instead.
        retval.Item(LocalIndex).FullName = ""
        retval.Item(LocalIndex).Description = "Query the status of a service, or enumerate the status for types of services"
        ' On this first entry the counter still holds the value it was reset to above, so
        ' SyntaxPosition and the counter agree when the initializer below runs.
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Switch = "query"
        ' Index mirrors the array position, so inserting or reordering entries changes both.
        retval.Item(LocalIndex).Index = LocalIndex
        ' Only query, queryex, lock, querylock and Help set ExecuteOnDBLClick. Every other entry
        ' keeps the member's default value.
        retval.Item(LocalIndex).ExecuteOnDBLClick = True
        ' The initializer runs after the counter reset and after this entry's own fields are set,
        ' so it starts with the counter at SynPos. Whatever it leaves in the counter is
        ' overwritten by the reset on the next entry's first line.
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_Query.InitializeServiceControllerQueryData()

        ' LocalIndex becomes 1. Without the reset, the queryex initializer would start from
        ' whatever the query initializer left in the counter rather than from SynPos.
        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ' ReDim Preserve allocates a new array of LocalIndex + 1 elements and copies the old ones
        ' across, so after this line the array holds two entries.
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "query ex"
        retval.Item(LocalIndex).FullName = "extended query"
        retval.Item(LocalIndex).Description = "Query the extended status for a service, or enumerate the status for types of services"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        ' The switch token drops the space that the label has, and FullName above adds a third
        ' wording.
        retval.Item(LocalIndex).Switch = "queryex"
        retval.Item(LocalIndex).Index = LocalIndex
        retval.Item(LocalIndex).ExecuteOnDBLClick = True
        ' This reuses the query initializer, so the query and queryex entries always get the same
        ' sub-option layout.
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_Query.InitializeServiceControllerQueryData()

        ' LocalIndex becomes 2, so the first three entries sit at indices 0, 1 and 2, and the
        ' Index field on each records the same number.
        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "start"
        retval.Item(LocalIndex).FullName = ""
        retval.Item(LocalIndex).Description = "Start a service"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Switch = "start"
        retval.Item(LocalIndex).Index = LocalIndex
        ' Start has an initializer of its own, while pause, interrogate and continue share one.
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_Start.InitializeServiceControllerStartData()


        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "pause"
        retval.Item(LocalIndex).FullName = ""
        retval.Item(LocalIndex).Description = "Send a PAUSE control request to a service"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Switch = "pause"
        retval.Item(LocalIndex).Index = LocalIndex
        ' The pause initializer is called here and again for five later entries: six calls, one
        ' per entry.
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_Pause.InitializeServiceControllerPauseData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "interrogate"
        retval.Item(LocalIndex).FullName = ""
        retval.Item(LocalIndex).Description = "Send an INTERROGATE control request to a service"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Switch = "interrogate"
        retval.Item(LocalIndex).Index = LocalIndex
        ' Interrogate, continue, qfailureflag, qsidtype and delete all build their sub-options
        ' with the pause initializer, so a change there affects all six entries.
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_Pause.InitializeServiceControllerPauseData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "continue"
        retval.Item(LocalIndex).FullName = ""
        retval.Item(LocalIndex).Description = "Send a CONTINUE control request to a service"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Switch = "continue"
        retval.Item(LocalIndex).Index = LocalIndex
        ' Continue is the third of the six entries that use the pause initializer; the others are
        ' pause, interrogate, qfailureflag, qsidtype and delete.
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_Pause.InitializeServiceControllerPauseData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "stop"
        retval.Item(LocalIndex).FullName = ""
        retval.Item(LocalIndex).Description = "Send a STOP request to a service"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Switch = "stop"
        retval.Item(LocalIndex).Index = LocalIndex
        ' Stop uses its own initializer, even though the control-request entries just before it
        ' share the pause one.
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_Stop.InitializeServiceControllerStopData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "configuration"
        retval.Item(LocalIndex).FullName = ""
        retval.Item(LocalIndex).Description = "Change the configuration of a service (persistent)"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        ' The label is the full word configuration while the switch is config. Anything matched
        ' against the token must therefore use Switch and not DisplayName.
        retval.Item(LocalIndex).Switch = "config"
        retval.Item(LocalIndex).Index = LocalIndex
        ' Config sits at index 7 and is the first of a run of change entries (config, description,
        ' failure, failureflag, sidtype, privs), each with its own initializer.
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_Config.InitializeServiceControllerConfigData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "description"
        retval.Item(LocalIndex).FullName = ""
        retval.Item(LocalIndex).Description = "Change the description of a service"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Switch = "description"
        retval.Item(LocalIndex).Index = LocalIndex
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_Description.InitializeServiceControllerDescriptionData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "failure"
        retval.Item(LocalIndex).FullName = ""
        retval.Item(LocalIndex).Description = "Change the actions taken by a service upon failure"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Switch = "failure"
        retval.Item(LocalIndex).Index = LocalIndex
        ' Failure at index 9 has its own initializer, while its query counterpart qfailure at
        ' index 15 uses the query-config initializer.
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_Failure.InitializeServiceControllerFailureData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "failure flag"
        retval.Item(LocalIndex).FullName = ""
        retval.Item(LocalIndex).Description = "Change the failure actions flag of a service"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Switch = "failureflag"
        retval.Item(LocalIndex).Index = LocalIndex
        ' Failureflag at index 10 also has its own initializer, while qfailureflag at index 16
        ' uses the pause initializer.
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_FailureFlag.InitializeServiceControllerFailureFlagData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "SID type"
        retval.Item(LocalIndex).FullName = ""
        retval.Item(LocalIndex).Description = "Change the service SID type of a service"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Switch = "sidtype"
        retval.Item(LocalIndex).Index = LocalIndex
        ' Sidtype at index 11 has its own initializer, while qsidtype at index 17 falls back to
        ' the pause initializer.
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_SIDType.InitializeServiceControllerSIDTypeData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "privileges"
        ' FullName repeats the label word for word here, unlike most entries, which leave it
        ' empty.
        retval.Item(LocalIndex).FullName = "privileges"
        retval.Item(LocalIndex).Description = "Change the required privileges of a service"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        ' The switch privs is a shortened form of the label privileges.
        retval.Item(LocalIndex).Switch = "privs"
        retval.Item(LocalIndex).Index = LocalIndex
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_Privileges.InitializeServiceControllerPrivilegesData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "query config"
        retval.Item(LocalIndex).FullName = "query configuration"
        retval.Item(LocalIndex).Description = "Query the configuration information for a service"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        ' qc sits at index 13. From here to qprivs at 18 the query entries use two initializers:
        ' query-config for qc, qdescription, qfailure and qprivs, and pause for qfailureflag and
        ' qsidtype.
        retval.Item(LocalIndex).Switch = "qc"
        retval.Item(LocalIndex).Index = LocalIndex
        ' The query-config initializer also supplies the sub-options for qdescription, qfailure,
        ' qprivs, getdisplayname and enumdepend. A change there affects all six entries.
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_QueryConfig.InitializeServiceControllerQueryConfigData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "query desc"
        retval.Item(LocalIndex).FullName = "query description"
        retval.Item(LocalIndex).Description = "Query the description for a service"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Switch = "qdescription"
        retval.Item(LocalIndex).Index = LocalIndex
        ' qdescription at index 14 gets the same query-config sub-options as qc, since both call
        ' the same initializer.
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_QueryConfig.InitializeServiceControllerQueryConfigData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "query failure"
        retval.Item(LocalIndex).FullName = ""
        retval.Item(LocalIndex).Description = "Query the actions taken by a service upon failure"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Switch = "qfailure"
        retval.Item(LocalIndex).Index = LocalIndex
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_QueryConfig.InitializeServiceControllerQueryConfigData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "query fail flag"
        retval.Item(LocalIndex).FullName = "query failure flag"
        retval.Item(LocalIndex).Description = "Query the failure actions flag of a service"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        ' qfailureflag at index 16 uses the pause initializer, not the query-config one used by
        ' its neighbours at 15 and 18.
        retval.Item(LocalIndex).Switch = "qfailureflag"
        retval.Item(LocalIndex).Index = LocalIndex
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_Pause.InitializeServiceControllerPauseData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "query SID type"
        retval.Item(LocalIndex).FullName = ""
        retval.Item(LocalIndex).Description = "Query the service SID type of a service"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Switch = "qsidtype"
        retval.Item(LocalIndex).Index = LocalIndex
        ' qsidtype at index 17 is the fifth pause-initializer entry.
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_Pause.InitializeServiceControllerPauseData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "query privs"
        retval.Item(LocalIndex).FullName = "query privileges"
        retval.Item(LocalIndex).Description = "Query the required privileges of a service"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Switch = "qprivs"
        retval.Item(LocalIndex).Index = LocalIndex
        ' qprivs at index 18 is the fourth query-config entry.
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_QueryConfig.InitializeServiceControllerQueryConfigData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "delete"
        retval.Item(LocalIndex).FullName = ""
        retval.Item(LocalIndex).Description = "Delete a service (from the registry)"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Switch = "delete"
        retval.Item(LocalIndex).Index = LocalIndex
        ' Delete at index 19 is the sixth and last entry that uses the pause initializer.
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_Pause.InitializeServiceControllerPauseData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "create"
        retval.Item(LocalIndex).FullName = ""
        retval.Item(LocalIndex).Description = "Create a service ( add it to the registry )"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Switch = "create"
        retval.Item(LocalIndex).Index = LocalIndex
        ' Create at index 20 has its own initializer, as do control, sdshow, sdset and showsid
        ' after it.
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_Create.InitializeServiceControllerCreateData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "control"
        retval.Item(LocalIndex).FullName = ""
        retval.Item(LocalIndex).Description = "Send a control to a service"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Switch = "control"
        retval.Item(LocalIndex).Index = LocalIndex
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_Control.InitializeServiceControllerControlData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "sec desc show"
        ' FullName spells out the label sec desc show, and the switch sdshow is a third, shorter
        ' form.
        retval.Item(LocalIndex).FullName = "show security descriptor"
        retval.Item(LocalIndex).Description = "Display a service's security descriptor in SDDL format"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Switch = "sdshow"
        retval.Item(LocalIndex).Index = LocalIndex
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_SDShow.InitializeServiceControllerSDShowData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "sec desc set"
        ' This FullName keeps a trailing space inside the string literal, so it is one character
        ' longer than the visible words.
        retval.Item(LocalIndex).FullName = "set security descriptor "
        retval.Item(LocalIndex).Description = "set a service's security descriptor"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Switch = "sdset"
        retval.Item(LocalIndex).Index = LocalIndex
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_SDSet.InitializeServiceControllerSDSetData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "show SID"
        retval.Item(LocalIndex).FullName = ""
        retval.Item(LocalIndex).Description = "Display the service SID string corresponding to an arbitrary name"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        ' Showsid at index 24 takes its sub-options from its own initializer.
        retval.Item(LocalIndex).Switch = "showsid"
        retval.Item(LocalIndex).Index = LocalIndex
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_ShowSID.InitializeServiceControllerShowSIDData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "Get Displ Name"
        retval.Item(LocalIndex).FullName = ""
        retval.Item(LocalIndex).Description = "Get the DisplayName for a service"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Switch = "getdisplayname"
        retval.Item(LocalIndex).Index = LocalIndex
        ' getdisplayname at index 25 is the fifth query-config entry, while getkeyname right after
        ' it has its own initializer.
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_QueryConfig.InitializeServiceControllerQueryConfigData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "Get Key Name"
        retval.Item(LocalIndex).FullName = ""
        retval.Item(LocalIndex).Description = "Get the ServiceKeyName for a service"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Switch = "getkeyname"
        retval.Item(LocalIndex).Index = LocalIndex
        ' getkeyname at index 26 does not use the query-config initializer, even though the
        ' entries on each side of it do.
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_GetKeyName.InitializeServiceControllerGetKeyNameData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "Enum depend"
        retval.Item(LocalIndex).FullName = ""
        retval.Item(LocalIndex).Description = "Enumerate Service Dependencies"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Switch = "enumdepend"
        retval.Item(LocalIndex).Index = LocalIndex
        ' enumdepend at index 27 is the sixth and last query-config entry.
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_QueryConfig.InitializeServiceControllerQueryConfigData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "boot"
        retval.Item(LocalIndex).FullName = ""
        retval.Item(LocalIndex).Description = "Indicate whether the last boot should be saved as the last-known-good boot configuration"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Switch = "boot"
        retval.Item(LocalIndex).Index = LocalIndex
        ' Boot at index 28 has its own initializer and leaves ExecuteOnDBLClick unset, like every
        ' entry from start onward.
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_Boot.InitializeServiceControllerBootData()


        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "Lock"
        retval.Item(LocalIndex).FullName = ""
        retval.Item(LocalIndex).Description = "Lock the Service Control Manager Database"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Switch = "lock"
        retval.Item(LocalIndex).Index = LocalIndex
        ' Lock at index 29 sets ExecuteOnDBLClick again. No entry between queryex and here sets
        ' it.
        retval.Item(LocalIndex).ExecuteOnDBLClick = True
        ' The lock initializer is called twice in a row, once for this entry and once for
        ' querylock, each after its own counter reset.
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_Lock.InitializeServiceControllerLockData()

        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "Query lock"
        retval.Item(LocalIndex).FullName = ""
        retval.Item(LocalIndex).Description = "Query the LockStatus for the SCManager Database"
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Switch = "querylock"
        retval.Item(LocalIndex).Index = LocalIndex
        ' querylock at index 30 is the fourth of the five entries that set ExecuteOnDBLClick.
        retval.Item(LocalIndex).ExecuteOnDBLClick = True
        ' This shares the lock initializer with the lock entry above.
        retval.Item(LocalIndex).SubCommandsCollection = ServiceController_Lock.InitializeServiceControllerLockData()

        ' Help sets no Switch, FullName, Description or sub-option list, so those members keep
        ' their defaults. It is the last entry, and the count below depends on that.
        LocalIndex += 1 : globalNextSyntaxPosition_ = SynPos
        ' For Help LocalIndex is 31, so the array grows to 32 elements and the copy here carries
        ' 31 filled entries forward.
        ReDim Preserve retval.Item(LocalIndex)
        retval.Item(LocalIndex).DisplayName = "Help"
        ' Help still gets SynPos, so it competes for the same slot as the other 31 entries, even
        ' without a switch token.
        retval.Item(LocalIndex).SyntaxPosition = SynPos
        retval.Item(LocalIndex).Index = LocalIndex
        ' Help is the fifth and last entry that sets ExecuteOnDBLClick, after query, queryex, lock
        ' and querylock.
        retval.Item(LocalIndex).ExecuteOnDBLClick = True

        'set the count
        retval.Count = LocalIndex + 1

        ' Count is set by hand to LocalIndex + 1. With the 32 entries here it is 32, and it must
        ' keep matching the array length when an entry is added or removed. The counter was last
        ' reset for Help, which calls no initializer, so it equals SynPos on return.
        Return retval
    End Function


End Module
