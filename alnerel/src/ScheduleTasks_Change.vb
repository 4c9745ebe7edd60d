''' <summary>
''' Builds the flat list of 20 options for changing a scheduled task: remote connection, task name,
''' run-as account, schedule and timing, flags, and Help. Each option gets a consecutive
''' SyntaxPosition from a local counter seeded once from globalNextSyntaxPosition_. The item array
''' grows one slot per entry through ReDim Preserve. Options refer to each other only through switch
''' strings, with DependencyPolicies tying the password fields and /k to the options they depend on,
''' and ExclusiveList pairing options that cannot be used together. PermanentBgColor groups them:
''' group 3 for the remote connection, group 5 for the run-as account, group 1 for the task
''' settings.
''' </summary>
Module ScheduleTasks_Change
    ''' <summary>
    ''' Builds the options for changing a scheduled task. Unlike the At branches,
    ''' ExtractDataOfSelectedItemOnly is False, and every option gets its own position instead of
    ''' sharing one slot.
    ''' </summary>
    Public Function InitializeScheduleTasksChangeData() As MyCommandItemCollection

        ' No array size is set here, because each entry below resizes the array to fit, so no
        ' spare slots are left to trim at the end.
        Dim myCommandItemCollection_ As New MyCommandItemCollection

        myCommandItemCollection_.ExtractDataOfSelectedItemOnly = False
        ' None of the entries below sets a SubCommandsCollection, which fits marking this
        ' collection as the end of its branch.
        myCommandItemCollection_.IsEndOfBranch = True
        myCommandItemCollection_.CurrentlySelectedItemIndex = -1

        Dim objCommandItem As New MyCommandItem
        ' Each block pre-increments this counter, so the first entry gets 0 and every .Index
        ' matches its array slot.
        Dim index As Int32 = -1

        ' Advances the shared counter once only. The 20 options then use the local CurSyntaxPos,
        ' which pre-increments, so they take global + 1 through global + 20 without moving the
        ' shared counter further. For example, 2 on entry becomes 3, /s gets 4 and Help gets 23.
        globalNextSyntaxPosition_ += 1
        ' Any code that reads globalNextSyntaxPosition_ after this function sees it moved by one
        ' only, even though the options here use the 20 positions after it.
        Dim CurSyntaxPos As Int32 = globalNextSyntaxPosition_

        ' Each option starts from Functions.InitializeMyCommandItem, so no settings carry over
        ' from the previous option. The array grows by one slot per entry.
        objCommandItem = Functions.InitializeMyCommandItem
        With objCommandItem
            index += 1
            ' Index and CurSyntaxPos advance together in every block, so SyntaxPosition always
            ' equals Index + CurSyntaxPos's starting value + 1. Inserting an option in the middle
            ' therefore shifts the position of every later option by one.
            CurSyntaxPos += 1

            .Index = index
            .DisplayName = "remote system"
            .Switch = "/s"
            ' Only the three connection options (/s, /u, /p) set a SharedValuesGroupIndex, using
            ' 59, 60 and 61. The task options leave it as Functions.InitializeMyCommandItem sets
            ' it.
            .SharedValuesGroupIndex = 59
            .InputControlType = InputControlTypeEnum.TextBox
            ' Every TextBox option in this list sets AutoQuote. The checkbox, combo and Help
            ' entries do not.
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = CurSyntaxPos
            ' The slot must exist before the assignment on the next line. ReDim Preserve grows the
            ' array to index + 1 and keeps the entries already stored.
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index) = objCommandItem
        End With

        objCommandItem = Functions.InitializeMyCommandItem
        With objCommandItem
            index += 1
            CurSyntaxPos += 1
            .Index = index
            .DisplayName = "user name to run command with"
            .Switch = "/u"
            .SharedValuesGroupIndex = 60
            .InputControlType = InputControlTypeEnum.TextBox
            ' /u and /ru offer the Users browse dialog. /tr is the only option that offers
            ' FileOpen.
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = CurSyntaxPos
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index) = objCommandItem
        End With

        objCommandItem = Functions.InitializeMyCommandItem
        With objCommandItem
            index += 1
            CurSyntaxPos += 1
            .Index = index
            .DisplayName = "password"
            .Switch = "/p"
            ' The policy names the /u option above, so renaming that switch means updating this
            ' string too.
            .DependencyPolicies = "/U^0~24"
            .SharedValuesGroupIndex = 61
            .InputControlType = InputControlTypeEnum.TextBox
            ' /p and /rp are the only entries marked IsPassword.
            .IsPassword = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = CurSyntaxPos
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index) = objCommandItem
        End With

        objCommandItem = Functions.InitializeMyCommandItem
        With objCommandItem
            index += 1
            CurSyntaxPos += 1
            .Index = index
            .DisplayName = "task name"
            .Switch = "/tn"
            .InputControlType = InputControlTypeEnum.TextBox
            ' /tn is the only option in this list marked IsRequired.
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurSyntaxPos
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index) = objCommandItem
        End With

        objCommandItem = Functions.InitializeMyCommandItem
        With objCommandItem
            index += 1
            CurSyntaxPos += 1
            .Index = index
            .DisplayName = "user name under which the task will run"
            .Switch = "/ru"
            .InputControlType = InputControlTypeEnum.TextBox
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .AutoQuote = True
            ' /ru and /rp use group 5, which gives the run-as account its own color apart from the
            ' group 3 connection account.
            .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
            .SyntaxPosition = CurSyntaxPos
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index) = objCommandItem
        End With

        objCommandItem = Functions.InitializeMyCommandItem
        With objCommandItem
            index += 1
            CurSyntaxPos += 1
            .Index = index
            .DisplayName = "password"
            .Switch = "/rp"
            ' The policy names the /ru option above, so keep the two in step.
            .DependencyPolicies = "/RU^14~24"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsPassword = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
            .SyntaxPosition = CurSyntaxPos
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index) = objCommandItem
        End With

        objCommandItem = Functions.InitializeMyCommandItem
        With objCommandItem
            index += 1
            CurSyntaxPos += 1
            .Index = index
            .DisplayName = "new program to be run at scheduled time"
            .Switch = "/tr"
            .InputControlType = InputControlTypeEnum.TextBox
            ' The chosen file still passes through AutoQuote like the other text inputs.
            .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurSyntaxPos
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index) = objCommandItem
        End With

        objCommandItem = Functions.InitializeMyCommandItem
        With objCommandItem
            index += 1
            CurSyntaxPos += 1
            .Index = index
            .DisplayName = "start time to run task (hh:mm)"
            ' The hh:mm format appears only in the display text. Nothing in this entry checks the
            ' input against it, and the same holds for /du, /sd, /ed and /delay.
            .Switch = "/st"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurSyntaxPos
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index) = objCommandItem
        End With

        objCommandItem = Functions.InitializeMyCommandItem
        With objCommandItem
            index += 1
            CurSyntaxPos += 1
            .Index = index
            .DisplayName = "repetition interval (minutes)"
            .Switch = "/ri"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurSyntaxPos
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index) = objCommandItem
        End With

        objCommandItem = Functions.InitializeMyCommandItem
        With objCommandItem
            index += 1
            CurSyntaxPos += 1
            .Index = index
            .DisplayName = "end time to run task (hh:mm)"
            .Switch = "/et"
            ' /et and /du each name the other in ExclusiveList. Change both strings together when
            ' renaming either switch.
            .ExclusiveList = "/du-"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurSyntaxPos
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index) = objCommandItem
        End With

        objCommandItem = Functions.InitializeMyCommandItem
        With objCommandItem
            index += 1
            CurSyntaxPos += 1
            .Index = index
            .DisplayName = "duration to run task (hh:mm)"
            .Switch = "/du"
            .ExclusiveList = "/et-"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurSyntaxPos
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index) = objCommandItem
        End With

        objCommandItem = Functions.InitializeMyCommandItem
        With objCommandItem
            index += 1
            CurSyntaxPos += 1
            .Index = index
            .DisplayName = "Terminate task at endtime or after duration time"
            .Switch = "/k"
            ' Names both /et and /du, separated by a comma. Keep it in step with their switch
            ' names.
            .DependencyPolicies = "/et^14~24,/du^14~24"
            ' As a CheckBox, /k sets no AutoQuote and no browse dialog, unlike the text options
            ' before it.
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurSyntaxPos
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index) = objCommandItem
        End With

        objCommandItem = Functions.InitializeMyCommandItem
        With objCommandItem
            index += 1
            CurSyntaxPos += 1
            .Index = index
            .DisplayName = "start date on which task runs (mm/dd/yyyy)"
            .Switch = "/sd"
            .AutoQuote = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurSyntaxPos
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index) = objCommandItem
        End With

        objCommandItem = Functions.InitializeMyCommandItem
        With objCommandItem
            index += 1
            CurSyntaxPos += 1
            .Index = index
            .DisplayName = "end date of running task (mm/dd/yyyy)"
            .Switch = "/ed"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurSyntaxPos
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index) = objCommandItem
        End With

        objCommandItem = Functions.InitializeMyCommandItem
        With objCommandItem
            index += 1
            CurSyntaxPos += 1
            .Index = index
            .DisplayName = "run interactively"
            .Switch = "/it"
            .ExclusiveList = "/np-"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurSyntaxPos
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index) = objCommandItem
        End With

        objCommandItem = Functions.InitializeMyCommandItem
        With objCommandItem
            index += 1
            CurSyntaxPos += 1
            .Index = index
            .DisplayName = "job Run Level"
            .Switch = "/rl"

            ' /rl is built with SetComboBoxData and fills its own ComboBoxItems. The
            ' enable/disable entry below reuses a prepared list instead.
            .InputControlType = InputControlTypeEnum.ComboBox
            ' The (True, True) call must come before the items. Each item then takes its index
            ' from a (False, False) call, so the order of the SetComboBoxData lines is the order
            ' of the indices.
            IncrementComboIndex(True, True)
            ' Each call passes a fresh index from IncrementComboIndex. Reordering these two lines
            ' swaps which index LIMITED and HIGHEST receive.
            SetComboBoxData(.ComboBoxItems, "LIMITED", "limited", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "HIGHEST", "highest", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurSyntaxPos
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index) = objCommandItem
        End With

        objCommandItem = Functions.InitializeMyCommandItem
        With objCommandItem
            index += 1
            CurSyntaxPos += 1
            .Index = index
            .DisplayName = "enable / disable the task"
            ' The switch text is only "/". The option words come from enableDisableCombo_, which
            ' is built elsewhere, not here.
            .Switch = "/"
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Because the choices come from enableDisableCombo_, the enable and disable wording is
            ' changed wherever that list is built, not in this function.
            .ComboBoxItems = enableDisableCombo_
            ' With a bare "/" as the switch, the chosen value must join the previous text for the
            ' option to read as one word. ForceTextValueColorToSwitchColor gives that value the
            ' switch's color.
            .ConcatenateTextValueToPrevText = True
            .ForceTextValueColorToSwitchColor = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurSyntaxPos
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index) = objCommandItem
        End With

        objCommandItem = Functions.InitializeMyCommandItem
        With objCommandItem
            index += 1
            CurSyntaxPos += 1
            .Index = index
            .DisplayName = "Mark task for deletion after final run"
            .Switch = "/z"
            .InputControlType = InputControlTypeEnum.CheckBox
            ' /z is a plain CheckBox with group 1 color, like /k and /it.
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurSyntaxPos
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index) = objCommandItem
        End With

        objCommandItem = Functions.InitializeMyCommandItem
        With objCommandItem
            index += 1
            CurSyntaxPos += 1
            .Index = index
            .DisplayName = "delay running of task (mmmm:ss)"
            ' The display text gives the format as mmmm:ss, unlike the hh:mm of /st, /et and /du.
            .Switch = "/delay"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = CurSyntaxPos
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index) = objCommandItem
        End With

        ' Help starts from New MyCommandItem rather than Functions.InitializeMyCommandItem, so it
        ' does not get whatever that function sets.
        Dim objCommandItemHelp As New MyCommandItem
        ' Help sets no InputControlType. It uses globalHelpItemBackgroundColoR_ instead of a group
        ' color and is flagged IsHelpItem.
        With objCommandItemHelp
            index += 1
            CurSyntaxPos += 1
            .Index = index
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Being last, Help takes the highest position, 20 past the shared counter's value
            ' after the increment.
            .SyntaxPosition = CurSyntaxPos
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index) = objCommandItemHelp
        End With

        ' 20 entries, indices 0 to 19.
        myCommandItemCollection_.Count = index + 1

        Return myCommandItemCollection_

    End Function


End Module
