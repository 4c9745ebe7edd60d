''' <summary>
''' Builds the list of option items for the event trigger create command and returns it as one
''' MyCommandItemCollection. Each item is made through InitializeMyCommandItem and given its switch,
''' input control, flags and colour. It is then appended to the collection's Item array, which grows
''' by one slot per item. Item indexes and syntax positions advance together, and the positions
''' continue from the shared counter globalNextSyntaxPosition_, which this function moves on by
''' exactly one per call. The collection is marked as the end of a branch with no selected item, and
''' its Count is set last from the final index.
''' </summary>
Module EventTriggers_Create

    ''' <summary>
    ''' Works on the implicit return variable named after the function through the With block, so
    ''' nothing is returned explicitly; the finished collection holds 13 items in slots 0 to 12, the
    ''' last being Help.
    ''' </summary>
    Public Function InitializeEventTriggersCreateData() As MyCommandItemCollection
        ' EVENTTRIGGERS CREATE

        Dim CurrentItem As MyCommandItem : CurrentItem = Nothing
        ' Starts at -1 so the increment before each item makes the first slot 0; the same value
        ' goes into the item's Index field and is used as its array slot, so the two always match.
        Dim CurrentItemIndex As Integer : CurrentItemIndex = -1

        With InitializeEventTriggersCreateData
            ' Leaf settings: data is taken from every item rather than only a selected one, the
            ' collection closes its branch, and -1 means no item is selected yet.
            .ExtractDataOfSelectedItemOnly = False : .IsEndOfBranch = True : .CurrentlySelectedItemIndex = -1


            CurrentItem = Nothing
            CurrentItemIndex = -1
            ' Takes the next value of the shared syntax counter; only this one step is written
            ' back, so the items below use positions above it without moving the global further.
            ' Example: entering with the counter at 5, it becomes 6, the local copy starts at 6,
            ' and the 13 items take positions 7 through 19.
            globalNextSyntaxPosition_ += 1 '//n+1

            Dim CurrentSYNTAX_POSITION As Integer = globalNextSyntaxPosition_


            ' ITEM "remote system"
            '--------------------

            CurrentItem = InitializeMyCommandItem()
            ' Index and position are both bumped before the item is filled, so each item gets the
            ' next slot and the next syntax position; a new item needs this same pair of steps,
            ' since skipping the index step would overwrite the previous slot.
            CurrentItemIndex += 1
            CurrentSYNTAX_POSITION += 1

            With CurrentItem
                .Index = CurrentItemIndex
                .DisplayName = "remote system"

                .Switch = "/s"

                ' Group index 10 is also given to /s in the event trigger delete collection; /u
                ' and /p below take 11 and 12 in both collections the same way.
                .SharedValuesGroupIndex = 10
                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSYNTAX_POSITION
            End With
            ' ReDim Preserve widens the array to CurrentItemIndex + 1 slots and keeps the earlier
            ' items, then the new item goes into the last slot, so items stay in the order they
            ' are built here.
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex) = CurrentItem

            ' ITEM "run task as user"
            '------------------------
            CurrentItem = InitializeMyCommandItem()
            CurrentItemIndex += 1
            CurrentSYNTAX_POSITION += 1

            With CurrentItem
                .Index = CurrentItemIndex
                .DisplayName = "run command as user"

                .Switch = "/u"
                .SharedValuesGroupIndex = 11
                .InputControlType = InputControlTypeEnum.TextBox
                ' Unlike /s, this text box also carries the Users browse dialog type.
                .BrowseDialogType = BrowseDialogTypeStruct.Users
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSYNTAX_POSITION

            End With
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex) = CurrentItem

            ' ITEM "password"
            '----------------
            CurrentItem = InitializeMyCommandItem()
            CurrentItemIndex += 1
            CurrentSYNTAX_POSITION += 1

            With CurrentItem
                .Index = CurrentItemIndex
                .DisplayName = "password"

                .Switch = "/p"
                ' The dependency policy string refers to the /u switch above; the same text
                ' appears on the password items of the delete and WaitFor send collections.
                .DependencyPolicies = "/u^14~24"
                .SharedValuesGroupIndex = 12
                .InputControlType = InputControlTypeEnum.TextBox
                ' IsPassword is set on this item and on /rp below, the two fields here that hold
                ' passwords.
                .IsPassword = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSYNTAX_POSITION
            End With
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex) = CurrentItem


            ' ITEM "trigger_name"
            '--------------------
            CurrentItem = InitializeMyCommandItem()
            CurrentItemIndex += 1
            CurrentSYNTAX_POSITION += 1

            With CurrentItem
                .Index = CurrentItemIndex
                .DisplayName = "trigger name"
                .Switch = "/tr"
                .InputControlType = InputControlTypeEnum.TextBox

                ' Required and auto-quoted, as /tk below is; of the other items, /d, /l, /eid, /t,
                ' /ru and /rp are auto-quoted but not required, while /s, /u, /p and /so are
                ' neither.
                .IsRequired = True
                .AutoQuote = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSYNTAX_POSITION
            End With
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex) = CurrentItem

            ' ITEM "task to execute"
            '-----------------------
            CurrentItem = InitializeMyCommandItem()
            CurrentItemIndex += 1
            CurrentSYNTAX_POSITION += 1

            With CurrentItem
                .Index = CurrentItemIndex
                .DisplayName = "task to execute"
                .Switch = "/tk"

                .InputControlType = InputControlTypeEnum.TextBox
                ' Carries the FileOpen browse dialog type, the only item in this collection with a
                ' file browse.
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSYNTAX_POSITION
            End With
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex) = CurrentItem


            ' ITEM "Event Description"
            '---------------------
            CurrentItem = InitializeMyCommandItem()
            CurrentItemIndex += 1
            CurrentSYNTAX_POSITION += 1

            With CurrentItem
                .Index = CurrentItemIndex
                .DisplayName = "event trigger description"
                .Switch = "/d"
                .InputControlType = InputControlTypeEnum.TextBox

                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSYNTAX_POSITION
            End With
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex) = CurrentItem


            ' ITEM "Event Log(s) to monitor"
            '-------------------------------
            CurrentItem = InitializeMyCommandItem()
            CurrentItemIndex += 1
            CurrentSYNTAX_POSITION += 1

            With CurrentItem
                .Index = CurrentItemIndex
                .DisplayName = "Event Log(s) to monitor"
                .Switch = "/l"
                .InputControlType = InputControlTypeEnum.ComboBox

                ' The call with both flags True comes before the entries, and each SetComboBoxData
                ' below takes its index from a further IncrementComboIndex(False, False) call;
                ' these calls run in the order listed, so moving a line changes which log name
                ' gets which index.
                IncrementComboIndex(True, True)

                ' Display text and value are the same string for every log entry.
                SetComboBoxData(.ComboBoxItems, "Application", "Application", IncrementComboIndex(False, False))

                SetComboBoxData(.ComboBoxItems, "System", "System", IncrementComboIndex(False, False))

                SetComboBoxData(.ComboBoxItems, "Security", "Security", IncrementComboIndex(False, False))

                SetComboBoxData(.ComboBoxItems, "DNS Server Log", "DNS Server Log", IncrementComboIndex(False, False))

                SetComboBoxData(.ComboBoxItems, "Directory Log", "Directory Log", IncrementComboIndex(False, False))


                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSYNTAX_POSITION
            End With
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex) = CurrentItem


            ' ITEM "Event ID to monitor"
            '-------------------------------
            CurrentItem = InitializeMyCommandItem()
            CurrentItemIndex += 1
            CurrentSYNTAX_POSITION += 1

            With CurrentItem
                .Index = CurrentItemIndex
                .DisplayName = "Event ID to monitor"
                .Switch = "/eid"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSYNTAX_POSITION
            End With
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex) = CurrentItem

            ' ITEM "Event Type"
            '------------------------
            CurrentItem = InitializeMyCommandItem()
            CurrentItemIndex += 1
            CurrentSYNTAX_POSITION += 1

            With CurrentItem
                .Index = CurrentItemIndex
                .DisplayName = "Event type monitor"
                .Switch = "/t"
                .InputControlType = InputControlTypeEnum.ComboBox

                ' Same combo sequence as the event log item: the True, True call first, then one
                ' IncrementComboIndex(False, False) call per event type.
                IncrementComboIndex(True, True)

                ' Event types are uppercase words, each stored with identical display text and
                ' value.
                SetComboBoxData(.ComboBoxItems, "ERROR", "ERROR", IncrementComboIndex(False, False))

                SetComboBoxData(.ComboBoxItems, "INFORMATION", "INFORMATION", IncrementComboIndex(False, False))

                SetComboBoxData(.ComboBoxItems, "WARNING", "WARNING", IncrementComboIndex(False, False))

                SetComboBoxData(.ComboBoxItems, "SUCCESSAUDIT", "SUCCESSAUDIT", IncrementComboIndex(False, False))

                SetComboBoxData(.ComboBoxItems, "FAILUREAUDIT", "FAILUREAUDIT", IncrementComboIndex(False, False))

                .AutoQuote = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSYNTAX_POSITION
            End With
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex) = CurrentItem


            ' ITEM "Event source to monitor"
            '-------------------------------
            CurrentItem = InitializeMyCommandItem()
            CurrentItemIndex += 1
            CurrentSYNTAX_POSITION += 1

            With CurrentItem
                .Index = CurrentItemIndex
                .DisplayName = "event source to monitor"
                .Switch = "/so"
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSYNTAX_POSITION
            End With
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex) = CurrentItem

            ' ITEM "run task with user name"
            '--------------------------------------------------
            CurrentItem = InitializeMyCommandItem()
            CurrentItemIndex += 1
            CurrentSYNTAX_POSITION += 1

            With CurrentItem
                .Index = CurrentItemIndex
                .DisplayName = "run task with user name"

                .Switch = "/ru"

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSYNTAX_POSITION

            End With
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex) = CurrentItem

            ' ITEM "run task with password"
            '--------------------------------------------------
            CurrentItem = InitializeMyCommandItem()
            CurrentItemIndex += 1
            CurrentSYNTAX_POSITION += 1

            With CurrentItem
                .Index = CurrentItemIndex
                .DisplayName = "run task with password"

                .Switch = "/rp"
                ' Same dependency form as /p, but it refers to /ru, linking the run-task password
                ' to the run-task user item just above.
                .DependencyPolicies = "/ru^14~24"

                .InputControlType = InputControlTypeEnum.TextBox
                .IsPassword = True
                .AutoQuote = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSYNTAX_POSITION

            End With
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex) = CurrentItem


            ' ITEM "Help"
            '-------------------
            CurrentItem = New MyCommandItem
            ' Help is created with New rather than InitializeMyCommandItem, and its index and
            ' position are bumped inside the With block; it ends up in slot 12 and uses the help
            ' colour and IsHelpItem flag instead of the group colour.
            With CurrentItem
                CurrentItemIndex += 1
                CurrentSYNTAX_POSITION += 1
                .Index = CurrentItemIndex
                .DisplayName = "Help"
                .Switch = "/?"
                ' Help is the only item in this collection with ExecuteOnDBLClick set.
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = CurrentSYNTAX_POSITION
            End With
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex) = CurrentItem

            ' Count is derived from the final index, 12 + 1 = 13, so any new item must be added
            ' above this line to be counted.
            .Count = CurrentItemIndex + 1

        End With

    End Function


End Module
