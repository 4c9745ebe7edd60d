''' <summary>
''' Builds and returns the option list for a trace-report command as a MyCommandItemCollection. Each
''' switch becomes one MyCommandItem: it starts from InitializeMyCommandItem, gets its display text,
''' switch, input control, optional browse dialog and colour group, and is appended to a growing
''' Item array. Two counters advance together, i for the array slot and n for the syntax position,
''' so each entry's Index and SyntaxPosition move in step. The syntax positions are seeded from the
''' shared globalNextSyntaxPosition_, which this function increments only once. A help entry closes
''' the list, and Count is set from the last slot filled.
''' </summary>
Module Tracerpt

    Public Function InitializeTracerptData() As MyCommandItemCollection
        Dim command As MyCommandItemCollection
        Dim commandItem As MyCommandItem
        ' The collection-wide flags are set before any entry is added, and
        ' CurrentlySelectedItemIndex starts at -1 so that no entry is selected at first.
        command.ExtractDataOfSelectedItemOnly = False
        command.IsEndOfBranch = True
        command.CurrentlySelectedItemIndex = -1
        ' i starts at -1 because every block increments it before use. The first entry therefore
        ' lands in slot 0, and i always equals the highest filled slot.
        Dim i As Integer = -1
        ' The shared counter goes up once per call, not once per entry. If it was G before the
        ' call, n starts at G+1, the first entry gets SyntaxPosition G+2, and the help entry, the
        ' 21st, gets G+22.
        globalNextSyntaxPosition_ += 1
        Dim n As Integer = globalNextSyntaxPosition_

        '//
        '// The Trace log file(s) to process 
        '//

        commandItem = InitializeMyCommandItem()
        ' i and n are incremented together at the top of every block. Removing or reordering a
        ' block therefore shifts the Index and SyntaxPosition of every later entry by the same
        ' amount.
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "Trace log file(s) to process"
        commandItem.Switch = "-l"
        ' The dependency and exclusion strings are stored exactly as written, for other code to
        ' read. -l and -rt each name the other in both strings, and both are marked IsRequired, so
        ' the two pairs have to be kept in sync when either switch changes.
        commandItem.DependencyPolicies = "-rt^14~0"
        commandItem.ExclusiveList = "-rt-"
        commandItem.InputControlType = inputControlTypeEnum.TextBox
        ' BrowseDialogType selects which picker, if any, goes with a text entry: FileOpen here,
        ' FileSave for -int, and Folder for the path lists -tp, -i and -pdb.
        commandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        commandItem.IsRequired = True
        ' Group 3 colour is used only for the two required source entries. Every optional entry
        ' below uses group 1, and the help entry uses its own colour.
        commandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ' ReDim Preserve raises the upper bound of Item to i and keeps the entries already stored,
        ' so the array grows by exactly one slot per block.
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// The Real-time Event Trace Session data source(s) 
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "Real-time Event Trace Session data source(s)"
        commandItem.Switch = "-rt"
        ' This mirrors the -l entry: its strings must keep naming -l for the pairing to stay
        ' symmetric.
        commandItem.DependencyPolicies = "-l^14~0"
        commandItem.ExclusiveList = "-l-"
        commandItem.InputControlType = inputControlTypeEnum.TextBox
        ' Unlike -l, no BrowseDialogType is set here, so session names are entered only as text.
        commandItem.IsRequired = True
        commandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// The command options configuration file
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "command options configuration file"
        commandItem.Switch = "-config"
        commandItem.InputControlType = inputControlTypeEnum.TextBox
        commandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        ' AutoQuote is set on the file and path entries and on some value entries such as -rl. The
        ' -l and -rt entries leave it at whatever InitializeMyCommandItem provides.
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
        ' The checkbox entries in this list (-y, -rts, -gmt, -lr) set neither BrowseDialogType nor
        ' AutoQuote.
        commandItem.InputControlType = InputControlTypeEnum.CheckBox
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// Report format
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "Report format"
        commandItem.Switch = "-f"
        commandItem.InputControlType = inputControlTypeEnum.ComboBox
        ' IncrementComboIndex(True, True) is called before the choices are added. Each
        ' IncrementComboIndex(False, False) call then supplies the index for one choice, so the
        ' choices get their indices in the order they are listed.
        IncrementComboIndex(True, True)
        ' Each SetComboBoxData call adds one choice to ComboBoxItems. It pairs the visible text
        ' with the short value in the third argument, here "xml" and then "html".
        SetComboBoxData(commandItem.ComboBoxItems, "Extensible Markup Language", "xml", IncrementComboIndex(False, False))
        SetComboBoxData(commandItem.ComboBoxItems, "Hypertext Transfer Protocol", "html", IncrementComboIndex(False, False))
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// Dump format
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "Dump format"
        commandItem.Switch = "-of"
        commandItem.InputControlType = inputControlTypeEnum.ComboBox
        ' Same pattern as -f: the True, True call comes first, then one False, False call per
        ' choice. Adding a fourth format means one more SetComboBoxData line with its own index
        ' call.
        IncrementComboIndex(True, True)
        SetComboBoxData(commandItem.ComboBoxItems, "Extensible Markup Language", "xml", IncrementComboIndex(False, False))
        SetComboBoxData(commandItem.ComboBoxItems, "comma- separated value", "csv", IncrementComboIndex(False, False))
        SetComboBoxData(commandItem.ComboBoxItems, "EVTX", "evtx", IncrementComboIndex(False, False))
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// Microsoft counting/reporting schema file
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "Microsoft counting/reporting schema file"
        commandItem.Switch = "-df"
        commandItem.InputControlType = inputControlTypeEnum.TextBox
        commandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        commandItem.AutoQuote = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// Dump interpreted event structure to file
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "Dump interpreted event structure to file"
        commandItem.Switch = "-int"
        commandItem.InputControlType = inputControlTypeEnum.TextBox
        ' FileSave rather than FileOpen, because -int names a file that the dump is written to.
        commandItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        commandItem.AutoQuote = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// Report raw time stamp in event trace header
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "Report raw time stamp in event trace header"
        commandItem.Switch = "-rts"
        ' -rts is the only optional entry with a dependency string, and it refers to the -o entry
        ' defined further down. Renaming -o means updating this string as well.
        commandItem.DependencyPolicies = "-o^14~24"
        commandItem.InputControlType = InputControlTypeEnum.CheckBox
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// Trace Message Format definition file
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "Trace Message Format definition file"
        commandItem.Switch = "-tmf"
        commandItem.InputControlType = inputControlTypeEnum.TextBox
        commandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        commandItem.AutoQuote = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// TMF file search path(s)
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "TMF file search path(s)"
        commandItem.Switch = "-tp"
        commandItem.InputControlType = inputControlTypeEnum.TextBox
        ' Folder pickers are used for the three path-list entries: -tp here, -i and -pdb below.
        commandItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        commandItem.AutoQuote = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// provider image path(s)
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "provider image path(s)"
        commandItem.Switch = "-i"
        commandItem.InputControlType = inputControlTypeEnum.TextBox
        commandItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        commandItem.AutoQuote = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// symbol server path(s)
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "symbol server path(s)"
        commandItem.Switch = "-pdb"
        commandItem.InputControlType = inputControlTypeEnum.TextBox
        commandItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        commandItem.AutoQuote = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// Convert WPP payload time stamps to GMT time
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "Convert WPP payload time stamps to GMT time"
        commandItem.Switch = "-gmt"
        commandItem.InputControlType = InputControlTypeEnum.CheckBox
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// System Report Level(1-5)
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "System Report Level(1-5)"
        commandItem.Switch = "-rl"
        commandItem.InputControlType = inputControlTypeEnum.TextBox
        ' -rl takes a typed value with AutoQuote on and no browse dialog. The 1-5 in its label is
        ' not checked anywhere in this function.
        commandItem.AutoQuote = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// Summary report text file
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "Summary report text file"
        commandItem.Switch = "-summary"
        commandItem.InputControlType = InputControlTypeEnum.TextBox
        commandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        commandItem.AutoQuote = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// Text output file
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "Text output file"
        commandItem.Switch = "-o"
        commandItem.InputControlType = InputControlTypeEnum.TextBox
        commandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        commandItem.AutoQuote = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// Text output report file
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "Text output report file"
        commandItem.Switch = "-report"
        commandItem.InputControlType = InputControlTypeEnum.TextBox
        commandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        commandItem.AutoQuote = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// Less restrictive
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "Less restrictive"
        commandItem.Switch = "-lr"
        ' A plain checkbox with no dependency or exclusion strings.
        commandItem.InputControlType = InputControlTypeEnum.CheckBox
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)
        command.Item(i) = commandItem

        '//
        '// Event Schema export file
        '//

        commandItem = InitializeMyCommandItem()
        i += 1
        n += 1
        commandItem.Index = i
        commandItem.DisplayName = "Event Schema export file"
        commandItem.Switch = "-export"
        commandItem.InputControlType = InputControlTypeEnum.TextBox
        commandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        commandItem.AutoQuote = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = n
        ReDim Preserve command.Item(i)

        ' This is the last option entry; the help entry that follows is built differently.
        command.Item(i) = commandItem

        '//
        '// Help
        '//

        Dim hlpItem As MyCommandItem
        ' The help entry is not created through InitializeMyCommandItem, so this function sets
        ' only the fields assigned below. It still takes the next i and n, which keeps it last
        ' both in the array and in syntax position.
        i += 1
        n += 1
        hlpItem.Index = i
        hlpItem.DisplayName = "Help"
        hlpItem.Switch = "-?"
        ' ExecuteOnDBLClick and IsHelpItem set this entry apart from the options. No
        ' InputControlType is assigned to it.
        hlpItem.ExecuteOnDBLClick = True
        hlpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        hlpItem.IsHelpItem = True
        hlpItem.SyntaxPosition = n

        ReDim Preserve command.Item(i)
        command.Item(i) = hlpItem

        ' Slots start at 0, so Count is i + 1. With 20 options plus help, i ends at 20 and Count
        ' is 21.
        command.Count = i + 1
        ' Assigning to the function name sets the value the caller receives.
        InitializeTracerptData = command
    End Function
End Module
