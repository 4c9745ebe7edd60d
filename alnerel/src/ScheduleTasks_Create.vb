Module ScheduleTasks_Create
    ''' <summary>
    ''' Builds the entries for "schtasks /create": 28 switches in command-line order followed by
    ''' Help. Each call creates a new collection and advances the shared syntax position counter by
    ''' one.
    ''' </summary>
    Public Function InitializeScheduleTasksCreateData() As MyCommandItemCollection
        ' Assigning to the function name makes this collection the return value. The With block
        ' below fills it in place, so no Return statement is needed.
        InitializeScheduleTasksCreateData = New MyCommandItemCollection
        With InitializeScheduleTasksCreateData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 marks that no item is selected when the collection is created.
            .CurrentlySelectedItemIndex = -1

            ' Each block reassigns implementedItem from InitializeMyCommandItem() rather than
            ' editing the previous item, so settings from one switch do not carry into the next.
            Dim implementedItem As MyCommandItem = Nothing
            ' Starting at -1 makes the first increment yield index 0.
            Dim itemIndex As Integer = -1
            ' The shared counter moves once per call to this function. The per-item increments
            ' below change only the local copy. For example, if globalNextSyntaxPosition_ is 10 on
            ' entry, it becomes 11, /s gets position 12, /delay gets 39 and Help gets 40.
            globalNextSyntaxPosition_ += 1 'increment the global position counter
            Dim nextSyntaxPosition As Integer = globalNextSyntaxPosition_

            'schtasks /create [/S system [/U username [/P password]]] 
            '        [/RU username [/RP password]] /SC scheduletype [/MO modifier] [/D day] [/M months]
            '        [/I idletime] /TN taskname /TR taskrun [/ST starttime] [/RI interval] [ {/ET endtime | /DU duration}
            '        [/K] ] [/SD startdate] [/ED enddate] [/EC ChannelName] [/IT | /NP] [/Z] [/XML ONE]
            'schtasks /create /tn OfficeScanTask_6 /tr "'C:\Program Files\Trend Micro\OfficeScan Client\PCCNTMON.EXE'" /sc onstart /ru system

            'remote system, computername
            'Option 1
            ' /S system              Specifies the name or IP address of a 
            '                       remote computer (do not use backslashes).
            '                       The default is the local computer.
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                ' Index comes from the same counter that places the item in .Item, so Index always
                ' equals the item's position in the array. Keep the increment, the Index
                ' assignment and the store together when moving a block.
                .Index = itemIndex
                .DisplayName = "remote system"
                .Switch = "/s"
                ' Only /s, /u and /p set SharedValuesGroupIndex, and each uses its own number.
                .SharedValuesGroupIndex = 59
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                ' /s, /u and /p share the group 3 colour, /ru and /rp use group 5, and all other
                ' switches use group 1. This keeps the remote-connection switches visually apart
                ' from the run-as switches.
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                ' Positions follow the order of the blocks in this function, so moving a block
                ' changes where its switch sits relative to the others on the composed command
                ' line.
                .SyntaxPosition = nextSyntaxPosition
            End With
            ' ReDim Preserve grows the array to itemIndex + 1 elements and keeps the items already
            ' stored. It must follow the increment of itemIndex, or the store on the next line
            ' would land outside the array.
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem

            'user name to run command with, account name
            'Option 2
            ' /U [domain\]user       Runs the command with the account 
            '                       permissions of the specified user.
            '                       The default is the permissions of 
            '                       the current logged on user on the 
            '                       computer issuing the command.
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "user name to run command with"
                .Switch = "/u"
                .SharedValuesGroupIndex = 60
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.Users
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem

            'Password for the /U Parameter
            'Option 3
            ' /P [password]          Specifies the password for the given 
            '                       user account.  If omitted, you will 
            '                       be prompted.  This password is ignored 
            '                       for the local system account.
            'depends on 1st parameter
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "password"
                .Switch = "/p"
                ' DependencyPolicies holds comma-separated entries. Each names a switch, with a
                ' value for /sc, followed by a ^ suffix; every suffix in this file has the form
                ' n~24.
                .DependencyPolicies = "/U^0~24"
                .SharedValuesGroupIndex = 61
                .InputControlType = InputControlTypeEnum.TextBox
                .IsPassword = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem

            'user name under which the task will run
            'UserIDrunwith
            'Option 4
            ' /RU [domain\]user      Specifies the "run as" username under 
            '                       which the job will run.  For the 
            '                       system account use either "", "NT
            '                       AUTHORITY\SYSTEM", or "SYSTEM". 
            '                       Non-system accounts should be in the
            '                       form: [domain\]username.  User 
            '                       accounts must have a password 
            '                       specified with the /RP option, except
            '                       when changing an existing task.  To 
            '                       change the "run as" of a task, 
            '                       specify the username with /RU and one
            '                       or more of the options /RP, /XML or /V1. 
            '                       SYSTEM accounts never need a password.
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "user name under which the task will run"
                .Switch = "/ru"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.Users
                .AutoQuote = True
                ' Group 5 colour marks the run-as account switches, /ru and /rp.
                .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem

            'Passwd
            'Option 5
            ' /RP [password]         Specifies the password for the 
            '                       username that was provided in the /RU 
            '                       command. If omitted, you will be 
            '                       prompted. System accounts never need a 
            '                       password.  Non-system accounts must have
            '                       a password specified.
            'option on 4th parameter
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "password"
                .Switch = "/rp"
                ' /rp lists two entries, one for /RU and one for /XML.
                .DependencyPolicies = "/RU^14~24,/XML^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsPassword = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem

            'Scheudle Tasks Occurence
            'Option 6
            ' /SC schedule           Specifies the schedule frequency.
            '                       Valid schedules: MINUTE, HOURLY, 
            '                       DAILY, WEEKLY, MONTHLY, ONCE, 
            '                       ONSTART, ONLOGON, ONIDLE, ONEVENT.
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "schedule frequency"
                .Switch = "/sc"
                .InputControlType = InputControlTypeEnum.ComboBox
                .IsRequired = True
                ' Every combo list in this file opens with IncrementComboIndex(True, True) and
                ' passes IncrementComboIndex(False, False) for each entry. Keep that pattern when
                ' adding a list. The order of the SetComboBoxData calls is the order the entries
                ' are added.
                IncrementComboIndex(True, True)
                ' The second string is the value written to the command line. Later items name
                ' these lowercase values in their DependencyPolicies, such as "/sc monthly" on /m
                ' and "/sc onidle" on /i. Renaming a value here means updating those strings too.
                SetComboBoxData(.ComboBoxItems, "MINUTE", "minute", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "HOURLY", "hourly", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "DAILY", "daily", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "WEEKLY", "weekly", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "MONTHLY", "monthly", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "ONCE", "once", IncrementComboIndex(False, False))
                ' The label contains a space but the value does not. Dependency strings such as
                ' "/sc onstart" on /delay match the value, not the label.
                SetComboBoxData(.ComboBoxItems, "ON START", "onstart", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "ON LOGON", "onlogon", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "ON IDLE", "onidle", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "ON EVENT", "onevent", IncrementComboIndex(False, False))
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem


            'schedule type modifier
            'SctModf
            'Option 7
            ' /MO modifier           Refines the schedule type to allow 
            '                       finer control over schedule recurrence.
            '                       Valid values are listed in the "Modifiers" 
            '                       section below.
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "schedule type modifier"
                .Switch = "/mo"
                ' /mo names five schedule types by their /sc values. Adding a schedule type to /sc
                ' that should enable /mo needs a matching entry here.
                .DependencyPolicies = "/sc minute^14~24,/sc hourly^14~24,/sc daily^14~24,/sc weekly^14~24,/sc monthly^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem

            'date of Reocurrence of the task specific to the schedule type under /SC Switch 6
            'Option 8
            ' /D days                Specifies the day to run the task on.
            '                       Valid values: MON, TUE, WED, THU, FRI,
            '                       SAT, SUN and for MONTHLY schedules
            '                       1 - 31 (days of the month).  You may 
            '                       specify more than one day, separating 
            '                       your entries with commas.  Wildcard 
            '                       "*" specifies all days.
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "day(s) of the week to run the task"
                .Switch = "/d"
                .DependencyPolicies = "/sc weekly^14~24,/sc monthly^14~24"
                .InputControlType = InputControlTypeEnum.ComboBox
                .IsRequired = True
                IncrementComboIndex(True, True)
                ' "*" is passed as the value for all days and is listed first.
                SetComboBoxData(.ComboBoxItems, "all days", "*", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "monday", "mon", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "tuesday", "tue", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "wednesday", "wed", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "thursday", "thu", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "friday", "fri", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "saturday", "sat", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "sunday", "sun", IncrementComboIndex(False, False))
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem

            'reoccurrence month specific to the schedule type under /SC Switch 6
            'names of months where the job will run
            'Option 9
            ' /M months              Specifies month(s) of the year.
            '                       The value is specified as a three-letter 
            '                       abbreviation (JAN, FEB, MAR, APR, MAY, JUN, 
            '                       JUL, AUG, SEP, OCT, NOV, DEC) and one or more
            '                       can be used, separated by commas.  Wildcard "*" 
            '                       specifies all months; if /M is omitted, the 
            '                       default is the first day of each month.
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "month(s) of year to run the task"
                .Switch = "/m"
                .DependencyPolicies = "/sc monthly^0~24"
                .InputControlType = InputControlTypeEnum.ComboBox
                IncrementComboIndex(True, True)
                ' "*" is passed as the value for all months and is listed first.
                SetComboBoxData(.ComboBoxItems, "all months", "*", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "january", "jan", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "february", "feb", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "march", "mar", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "april", "apr", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "may", "may", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "june", "jun", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "july", "jul", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "august", "aug", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "september", "sep", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "october", "oct", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "november", "nov", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "december", "dec", IncrementComboIndex(False, False))
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem


            'idle time waiting for before running the task under /SC Switch 6
            'IdleTimeWait
            'Option 10
            ' /I minutes             Specifies the idle time to wait before
            '                       starting the task, if the system is idle.
            '                       Valid values: 1 - 999 minutes.
            'valid only when using /SC onidle
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "idle time to wait before running task (minutes)"
                .Switch = "/i"
                ' /i depends only on the onidle schedule and is also marked required.
                .DependencyPolicies = "/sc onidle^0~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem

            'task name
            'Option 11
            ' /TN taskname           Specifies the path name for the task.
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "task name"
                .Switch = "/tn"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem

            'absolute path of the program to be run
            'Option 12
            ' /TR taskrun            Specifies the program or command to be run.
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "program to be run at scheduled time"
                .Switch = "/tr"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem


            'start time (HH:mm)
            'Option 13
            ' /ST time               Specifies the start time to run the 
            '                       task. The time is specified in 24 
            '                       hour format as HH:mm (eg, 14:30 for 
            '                       2:30PM).  Defaults to the current time 
            '                       on /SC ONCE.  Required for /SC 
            '                       DAILY|WEEKLY|MONTHLY|ONCE.
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "start time to run task (hh:mm)"
                .Switch = "/st"
                ' The once entry uses ^13~24 while the other schedule types use ^14~24. Keep that
                ' difference when editing this list.
                .DependencyPolicies = "/sc once^13~24,/sc minute^14~24,/sc hourly^14~24,/sc daily^14~24,/sc weekly^14~24,/sc monthly^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem

            'repetition interval (minutes)
            'Option 14
            ' /RI interval           Specifies the repetition interval in minutes.
            '                       Not applicable to /SC: MINUTE, HOURLY, 
            '                       ONSTART, ONLOGON, ONIDLE, ONEVENT.
            '                       Valid range: 1 - 599940 minutes.
            'If either END TIME or DURATION is not specified, then it defaults to
            'INDEFINITELY.  Not applicable for /SC ONCE.
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "repetition interval (minutes)"
                .Switch = "/ri"
                .DependencyPolicies = "/sc daily^14~24,/sc weekly^14~24,/sc monthly^14~24,/sc once^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem

            '/et endtime			
            'Option 15
            ' /ET endtime            Specifies the end time to run the 
            '                       task. The time is specified in 24 
            '                       hour format as HH:mm (eg, 14:30 for 
            '                       2:30PM).  If neither END TIME nor DURATION
            '                       is specified, then it defaults to
            '                       INDEFINITELY.
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "end time to run task (hh:mm)"
                .Switch = "/et"
                .DependencyPolicies = "/sc minute^14~24,/sc hourly^14~24,/sc daily^14~24,/sc weekly^14~24,/sc monthly^14~24,/sc once^14~24"
                ' The exclusion between /et and /du is declared on both items. Change both
                ' together, or the two sides will disagree.
                .ExclusiveList = "/du-"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem

            '/du duration		
            'Option 16
            ' /DU duration           Specifies the duration to run the task.
            '                       The time is specified as HH:mm.  Valid 
            '                       range: 0000:01 - 9999:59.  For tasks 
            '                       with duration longer than 24 hours, the
            '                       SC and MO values should be compatible,
            '                       i.e. choose /SC MINUTE with /MO values
            '                       less than 1440 (number of minutes in 24 
            '                       hours), for /SC HOURLY, with /MO values
            '                       less than 24, etc.  Otherwise, the 
            '                       effective duration will only be 24 hours.
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "duration to run task (hh:mm)"
                .Switch = "/du"
                .DependencyPolicies = "/sc minute^14~24,/sc hourly^14~24,/sc daily^14~24,/sc weekly^14~24,/sc monthly^14~24,/sc once^14~24"
                ' Counterpart of the /du- entry on /et.
                .ExclusiveList = "/et-"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem


            '/k	
            'Option 17
            ' /K                    Forcefully ends the task at the end of 
            '                       the time interval specified by /ET or
            '                       by /DU.  If neither /ET nor /DU is 
            '                       specified, then the task is ended after
            '                       72 hours.
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "Terminate task at end time or after duration time"
                .Switch = "/k"
                ' /k has one entry for /et and one for /du. Those two exclude each other, so at
                ' most one of these entries can be met at a time.
                .DependencyPolicies = "/et^14~24,/du^14~24"
                ' Check box items carry no value, so AutoQuote is not set for them.
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem


            'Option 18
            ' /SD date               Specifies the first date on which the 
            '                       task runs.  The format is determined
            '                       by the locale's short date format.
            '                       Defaults to the current date.   Wildcard
            '                       and months are not allowed.
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "start date on which task runs (mm/dd/yyyy)"
                .Switch = "/sd"
                .DependencyPolicies = "/sc minute^14~24,/sc hourly^14~24,/sc daily^14~24,/sc weekly^14~24,/sc monthly^14~24,/sc once^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem

            '/ed enddate
            'Option 19
            ' /ED date               Specifies the last date on which the 
            '                       task runs.  The format is determined
            '                       by the locale's short date format. 
            '                       Defaults to indefinitely.  Wildcard and
            '                       months are not allowed. Not applicable 
            '                       for /SC: ONCE, ONSTART, ONLOGON, ONIDLE,
            '                       ONEVENT.
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "end date of running task (mm/dd/yyyy)"
                .Switch = "/ed"
                .DependencyPolicies = "/sc minute^14~24,/sc hourly^14~24,/sc daily^14~24,/sc weekly^14~24,/sc monthly^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem

            '/ec channelname
            'Option 20
            ' /EC ChannelName        Used with /SC ONEVENT to specify the 
            '                       Event Channel from which to trigger 
            '                       the task.
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "event channel name"
                .Switch = "/ec"
                .DependencyPolicies = "/sc onevent^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem

            'runInteractively
            'Option 21
            ' /IT                    Used only if /RU points to a user.  If
            '                       specified, runs the task interactively
            '                       in the logged-on user’s session.  The 
            '                       task runs only when the user is logged 
            '                       on, and terminates when the user logs
            '                       off.  The password is ignored with /IT
            '                       and optional for /RU system.  For other
            '                       users, normal passwording rules apply.
            '                       This switch has no effect on tasks 
            '                       marked to run only Whether user is 
            '                       logged on or not.
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "run interactively"
                .Switch = "/it"
                ' /it and /np list each other as exclusive. Keep both entries in step.
                .ExclusiveList = "/np-"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem


            'noPasswordstore
            'Passwordlessstorage
            'Option 22
            ' /NP                    Used only if /RU points to a user and /RP
            '                       is not used.  If specified, no password is
            '                       stored and the task runs only when the user
            '                       is logged on.  It runs non-interactively. 
            '                       This option may not be available in this
            '                       version of the operating system.    This
            '                       switch has no effect on tasks marked to 
            '                       run only Whether user is logged on or not.
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "No password storing (Run non-interactively)"
                .Switch = "/np"
                ' Counterpart of the /np- entry on /it.
                .ExclusiveList = "/it-"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem


            'Option 23
            ' /Z                    Marks the task for deletion afterwards.
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "Mark task for deletion after final run"
                .Switch = "/z"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem

            'create using XML file
            'Option 24
            ' /XML ONE              Creates a task from an XML file.
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "Create task from XML file"
                .Switch = "/xml"
                ' /xml and /v1 list each other as exclusive. Keep both entries in step.
                .ExclusiveList = "/v1-"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
                .AutoQuote = True
                ' The filter is a description, a pipe, then a pattern, the form the .NET file
                ' dialog Filter property expects. More pairs would be appended with further pipes.
                .FileFilterString = "XML files(*.xml)" & "|" & "*.xml"
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem

            'Create a task visible to pre-Vista platforms
            'Option 25
            '/V1					Create a task visible to pre-Vista platforms
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "Create a task visible to pre-Vista platforms"
                .Switch = "/v1"
                ' Counterpart of the /v1- entry on /xml.
                .ExclusiveList = "/xml-"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem

            'Force task creation
            'Option 26
            ' /F                   Forcefully create the task and suppress warnings if the specified task already exists
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "Forcefully create task (Suppress warnings)"
                .Switch = "/f"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem

            'Whether to run the job with the highest or with limited privileges.
            'Option 27
            ' /RL level              Sets the Run Level for the job. Valid values are LIMITED and HIGHEST.  
            '                       The default is LIMITED.
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "job Run Level"
                .Switch = "/rl"
                ' Only LIMITED and HIGHEST can be chosen, because the list is selection-only.
                .InputControlType = InputControlTypeEnum.ComboBox
                IncrementComboIndex(True, True)
                SetComboBoxData(.ComboBoxItems, "LIMITED", "limited", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "HIGHEST", "highest", IncrementComboIndex(False, False))
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem

            'Start Delay time of the oninstall
            'Option 28
            ' /DELAY delaytime      Specifies the time to wait after the event 
            '                       specified by the schedule type.  The time 
            '                       is specified as mmmm:ss.  Valid only when 
            '                       the  /SC's onstart, onlogon, onevent are
            '                       are specified.
            implementedItem = InitializeMyCommandItem()
            itemIndex += 1
            nextSyntaxPosition += 1
            With implementedItem
                .Index = itemIndex
                .DisplayName = "delay running of task (mmmm:ss)"
                .Switch = "/delay"
                .DependencyPolicies = "/sc onstart^14~24,/sc onlogon^14~24,/sc onevent^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = implementedItem


            'help
            Dim myCommandPrefillItem As MyCommandItem = Nothing

            'help
            'Option 29
            itemIndex += 1
            nextSyntaxPosition += 1
            With myCommandPrefillItem
                .Index = itemIndex
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = nextSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = myCommandPrefillItem

            ' Count is one more than the last index because indexes start at 0. The 28 switches
            ' plus Help use indexes 0 to 28, giving a Count of 29. This stays correct as long as
            ' every block increments itemIndex exactly once before storing its item.
            .Count = itemIndex + 1
        End With
    End Function

End Module
