''' <summary>
''' Builds the option list for a performance-counter command in the same way as the trace-report
''' list: each entry starts from InitializeMyCommandItem, is filled in and appended one slot at a
''' time, and i and n advance together for Index and SyntaxPosition. Four entries are marked
''' required and coloured with group 3: the switchless counter list, -cf, -q and -qx. Their
''' dependency and exclusion strings name one another, so they must be maintained as a set. The
''' remaining entries are optional, and several of them name -q and -qx in their ExclusiveList. The
''' shared position counter is incremented once, and a help entry ends the list.
''' </summary>
Module Typeperf

    Public Function InitializeTypeperfData() As MyCommandItemCollection
        Dim command As MyCommandItemCollection
        Dim commandItem As MyCommandItem
        command.ExtractDataOfSelectedItemOnly = False
        command.IsEndOfBranch = True
        command.CurrentlySelectedItemIndex = -1
        ' i starts at -1 so that the first entry fills slot 0.
        Dim i As Integer = -1
        ' If the shared counter was G before the call, the first entry gets SyntaxPosition G+2 and
        ' the help entry gets G+13.
        globalNextSyntaxPosition_ += 1
        Dim n As Integer = globalNextSyntaxPosition_

        '//
        '// Performance counters to monitor
        '//

        commandItem = InitializeMyCommandItem()
        ' This is the only entry without a Switch. The other entries therefore refer to it by the
        ' text "Performance Counters To Monitor" instead of a switch.
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "Performance counters to monitor"
        ' This entry's strings name all three of -q, -cf and -qx. A change to any of the four
        ' required entries means checking the strings in the other three.
        commandItem.DependencyPolicies = "-q^14~0,-cf^14~0,-qx^14~0"
        commandItem.ExclusiveList = "-q-cf-qx-"
        commandItem.InputControlType = inputControlTypeEnum.TextBox
        commandItem.IsRequired = True
        commandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// File containing performance counters
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "File containing performance counters"
        commandItem.Switch = "-cf"
        ' -cf refers to the counter list by its text. Renaming that entry means updating this
        ' string and the matching ones in -q and -qx.
        commandItem.DependencyPolicies = "-q^14~0,-qx^14~0,Performance Counters To Monitor^14~0"
        commandItem.ExclusiveList = "-q-qx-Performance Counters To Monitor-"
        commandItem.InputControlType = inputControlTypeEnum.TextBox
        commandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        commandItem.IsRequired = True
        commandItem.AutoQuote = True
        commandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// List installed counters without instances
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "List installed counters without instances"
        commandItem.Switch = "-q"
        commandItem.DependencyPolicies = "-qx^14~0,-cf^14~0,Performance Counters To Monitor^14~0"
        ' The ExclusiveList of -q also names -sc, -si and -f, and each of those lists -q and -qx
        ' in return, so the relation is written on both sides.
        commandItem.ExclusiveList = "-sc-si-f-qx-cf-Performance Counters To Monitor-"
        commandItem.InputControlType = InputControlTypeEnum.TextBox
        commandItem.IsRequired = True
        commandItem.AutoQuote = True
        commandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// List installed counters with instances
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "List installed counters with instances"
        commandItem.Switch = "-qx"
        commandItem.DependencyPolicies = "-q^14~0,-cf^14~0,Performance Counters To Monitor^14~0"
        ' This mirrors -q, with -q in place of -qx in both strings.
        commandItem.ExclusiveList = "-sc-si-f-q-cf-Performance Counters To Monitor-"
        commandItem.InputControlType = InputControlTypeEnum.TextBox
        commandItem.IsRequired = True
        commandItem.AutoQuote = True
        commandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// Output file format
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "Output file format"
        commandItem.Switch = "-f"
        commandItem.ExclusiveList = "-qx-q-"
        ' -f is the only entry in either list that sets ForceTextValueColorToSwitchColor.
        commandItem.ForceTextValueColorToSwitchColor = True
        commandItem.InputControlType = inputControlTypeEnum.ComboBox
        ' Combo pattern: the True, True call first, then one False, False call for each of the
        ' four choices, in listed order.
        IncrementComboIndex(True, True)
        SetComboBoxData(commandItem.ComboBoxItems, "comma-Separated value", "CSV", IncrementComboIndex(False, False))
        SetComboBoxData(commandItem.ComboBoxItems, "tab-Separated value", "TSV", IncrementComboIndex(False, False))
        SetComboBoxData(commandItem.ComboBoxItems, "Binary", "BIN", IncrementComboIndex(False, False))
        SetComboBoxData(commandItem.ComboBoxItems, "structured query language", "SQL", IncrementComboIndex(False, False))
        commandItem.AutoQuote = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// sample interval
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "sample interval"
        commandItem.Switch = "-si"
        commandItem.ExclusiveList = "-qx-q-"
        commandItem.InputControlType = inputControlTypeEnum.TextBox
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// output file / SQL database
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "output file / SQL database"
        commandItem.Switch = "-o"
        commandItem.InputControlType = inputControlTypeEnum.TextBox
        ' FileSave, because -o names where the output is written, which per its label may be a
        ' file or a SQL database.
        commandItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        commandItem.AutoQuote = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// Number of samples to collect
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "Number of samples to collect"
        commandItem.Switch = "-sc"
        ' Like -si and -f, -sc lists -qx and -q, which matches the -sc entries in their
        ' ExclusiveList strings.
        commandItem.ExclusiveList = "-qx-q-"
        commandItem.InputControlType = inputControlTypeEnum.TextBox
        commandItem.AutoQuote = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// command options configuration file
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "command options configuration file"
        commandItem.Switch = "-config"
        commandItem.InputControlType = inputControlTypeEnum.TextBox
        commandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        commandItem.AutoQuote = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// Server to monitor
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "Server to monitor"
        commandItem.Switch = "-s"
        commandItem.InputControlType = inputControlTypeEnum.TextBox
        commandItem.AutoQuote = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// Answer yes to all prompts
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "Answer yes to all prompts"
        commandItem.Switch = "-y"
        commandItem.InputControlType = InputControlTypeEnum.CheckBox
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem


        '//
        '// Help
        '//

        Dim hlpItem As MyCommandItem
        ' As in the trace-report list, the help entry is built without InitializeMyCommandItem but
        ' still takes the next i and n.
        i += 1
        n += 1
        hlpItem.Index = i
        hlpItem.DisplayName = "Help"
        hlpItem.Switch = "-?"
        hlpItem.ExecuteOnDBLClick = True
        hlpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        hlpItem.IsHelpItem = True
        hlpItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = hlpItem

        ' With 11 options plus help, i ends at 11, so Count is 12.
        command.Count = i + 1
        InitializeTypeperfData = command
    End Function
End Module
