''' <summary>
''' Builds the collection of command items for a printer configuration command line and returns it
''' from one call. It holds sixteen operation and printer-setting items, eleven yes/no attribute
''' choices and a closing help item, 28 in all. Every item except help starts from
''' InitializeMyCommandItem, is filled in inside a With block, and is appended by growing the
''' collection's array by one slot. Two local counters run through the whole function:
''' absolouteIndex gives each item its array slot and Index, and syntaxPosition gives each item a
''' consecutive SyntaxPosition starting just above the shared globalNextSyntaxPosition_. Combo items
''' get their entries through IncrementComboIndex and SetComboBoxData, and Count is written only
''' once, after the help item is stored.
''' </summary>
Module PrinterConfig

    ''' <summary>
    ''' Returns the same collection object it creates on the next line, with every item already
    ''' placed. Each call also changes module-level state, because globalNextSyntaxPosition_ is
    ''' bumped once on entry.
    ''' </summary>
    Function InitializePrinterConfigData() As MyCommandItemCollection
        ' element is the working variable for the items built below; it is reassigned from
        ' InitializeMyCommandItem() before each item's properties are set.
        Dim Item As New MyCommandItemCollection, element As New MyCommandItem
        ' Starts at -1 because it is incremented before each item is built, so the first item gets
        ' index 0. After the help item the last index is 27.
        Dim absolouteIndex As Integer = -1
        ' The shared counter is advanced by exactly one per call. The per-item positions below are
        ' counted on the local copy and are not written back to the global.
        globalNextSyntaxPosition_ += 1
        ' Worked example: if globalNextSyntaxPosition_ is 10 on entry, it becomes 11 and
        ' syntaxPosition starts at 11. Each of the 28 items increments it before use, so operation
        ' gets 12, Server Name 13, and help gets 39.
        Dim syntaxPosition As Integer = globalNextSyntaxPosition_
        With Item
            ' Collection-level settings. CurrentlySelectedItemIndex is -1, which matches no item,
            ' since item indices start at 0.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With
        'group 1 operation related parameters
        absolouteIndex += 1
        syntaxPosition += 1
        ' The operation item has no Switch: the chosen combo value (-g, -t or -x) is the flag
        ' itself. It sets ForceTextValueColorToSwitchColor, as every switchless yes/no combo in
        ' group 2 also does.
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            .DisplayName = "operation"
            .ForceTextValueColorToSwitchColor = True
            .InputControlType = InputControlTypeEnum.ComboBox
            ' IsRequired is set on only two items, this one and Printer Name.
            .IsRequired = True
            .AutoQuote = True
            ' Every combo here calls IncrementComboIndex(True, True) before adding any entry, and
            ' each entry takes its last argument from IncrementComboIndex(False, False). New
            ' combos or entries should keep that same order of calls.
            IncrementComboIndex(True, True)
            ' Each SetComboBoxData call pairs a readable label with the switch string, and adds it
            ' to this item's ComboBoxItems.
            SetComboBoxData(.ComboBoxItems, "Display printer configuration ", "-g", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Configure a printer", "-t", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Rename a printer", "-x", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ' Repeated after every item: ReDim Preserve grows the array to absolouteIndex + 1 slots,
        ' keeping the earlier items, and the new item goes into the last slot. This keeps Index
        ' equal to array position; after this line the array has one slot, index 0.
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        absolouteIndex += 1
        syntaxPosition += 1
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            .DisplayName = "Server Name"
            .Switch = "-s"
            ' Server Name is optional and is the item that the User name dependency string below
            ' refers to by its -s switch.
            .SharedValuesGroupIndex = 54
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        absolouteIndex += 1
        syntaxPosition += 1
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            .DisplayName = "Printer Name"
            .Switch = "-p"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Printer Name is the second and last required item. Its -p switch also appears in the
            ' new-name dependency string below.
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        absolouteIndex += 1
        syntaxPosition += 1
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            .DisplayName = "new Printer Name"
            .Switch = "-z"
            ' The dependency string mentions -x, a value of the operation combo, and -p, the
            ' Printer Name switch. Changing either of those switch strings above would leave this
            ' text naming a switch that no item here defines.
            .DependencyPolicies = "-x+-p^13~24"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        absolouteIndex += 1
        syntaxPosition += 1
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            .DisplayName = "User name"
            .Switch = "-u"
            ' Server, user and password form a chain in the dependency strings: User name mentions
            ' -s and password mentions -u. These two items also take the group 4 background color,
            ' unlike the group 1 items around them.
            .DependencyPolicies = "-s^14~24"
            .SharedValuesGroupIndex = 52
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        absolouteIndex += 1
        syntaxPosition += 1
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            .DisplayName = "password"
            .Switch = "-w"
            .DependencyPolicies = "-u^14~24"
            .SharedValuesGroupIndex = 53
            .InputControlType = InputControlTypeEnum.TextBox
            ' The password item is the only one with IsPassword set. Unlike the other text boxes,
            ' it does not set AutoQuote.
            .IsPassword = True
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        absolouteIndex += 1
        syntaxPosition += 1
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            .DisplayName = "port where printer is connected"
            .Switch = "-r"
            ' Unlike the operation and group 2 combos, this combo has its own Switch, -r. The
            ' chosen entry (com1 through lpt3) supplies the value rather than the flag.
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "COM1", "com1", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "COM2", "com2", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "COM3", "com3", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "LPT1", "lpt1", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "LPT2", "lpt2", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "LPT3", "lpt3", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        absolouteIndex += 1
        syntaxPosition += 1
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            .DisplayName = "printer location"
            .Switch = "-l"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        absolouteIndex += 1
        syntaxPosition += 1
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            .DisplayName = "printer's comment string"
            .Switch = "-m"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        absolouteIndex += 1
        syntaxPosition += 1
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            .DisplayName = "printer's share name"
            .Switch = "-h"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        absolouteIndex += 1
        syntaxPosition += 1
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            .DisplayName = "Separator text file Name"
            .Switch = "-f"
            .InputControlType = InputControlTypeEnum.TextBox
            ' This is the only item with a BrowseDialogType, set to FileOpen, attached to an
            ' ordinary TextBox.
            .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        absolouteIndex += 1
        syntaxPosition += 1
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            .DisplayName = "data types that the printer can accept"
            .Switch = "-y"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        absolouteIndex += 1
        syntaxPosition += 1
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            ' The HHMM format appears only in the display text. The item is a plain TextBox
            ' configured like the other text settings.
            .DisplayName = "Time to start the Printer (HHMM)"
            .Switch = "-st"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        absolouteIndex += 1
        syntaxPosition += 1
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            ' The stop time uses the two-letter switch -ut, like -st above, while the other
            ' switches in this group are one letter.
            .DisplayName = "Time to stop the Printer (HHMM)"
            .Switch = "-ut"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        absolouteIndex += 1
        syntaxPosition += 1
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            .DisplayName = "default priority assigned to each print job"
            .Switch = "-i"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        absolouteIndex += 1
        syntaxPosition += 1
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            ' Routing priority (-o) is the last group 1 item, at index 15. After it, the group 2
            ' items continue the same index and syntax counters.
            .DisplayName = "priority used to route print jobs into the print queue"
            .Switch = "-o"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        'group 2 printer attribute related parameters
        absolouteIndex += 1
        syntaxPosition += 1
        ' Every group 2 item follows one pattern: a switchless yes/no combo whose values are a
        ' +name / -name pair, shown with the group 2 background color. For example, choosing no
        ' for sharing gives the value -shared.
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            .DisplayName = "share the printer on the network"
            .ForceTextValueColorToSwitchColor = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "yes", "+shared", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "no", "-shared", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        absolouteIndex += 1
        syntaxPosition += 1
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            .DisplayName = "send documents directly to the printer without spooling"
            .ForceTextValueColorToSwitchColor = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "yes", "+direct", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "no", "-direct", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        absolouteIndex += 1
        syntaxPosition += 1
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            .DisplayName = "hidden"
            .ForceTextValueColorToSwitchColor = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "yes", "+hidden", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "no", "-hidden", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        absolouteIndex += 1
        syntaxPosition += 1
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            ' The publish item follows the same yes/no pattern: its values are +published and
            ' -published.
            .DisplayName = "publish printer in Active Directory"
            .ForceTextValueColorToSwitchColor = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "yes", "+published", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "no", "-published", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        absolouteIndex += 1
        syntaxPosition += 1
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            .DisplayName = "only raw data print jobs can be spooled in this queue"
            .ForceTextValueColorToSwitchColor = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "yes", "+rawonly", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "no", "-rawonly", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        absolouteIndex += 1
        syntaxPosition += 1
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            .DisplayName = "print only after spooling last pages of documents"
            .ForceTextValueColorToSwitchColor = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "yes", "+queued", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "no", "-queued", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        absolouteIndex += 1
        syntaxPosition += 1
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            .DisplayName = "printer sends status information to the spooler"
            .ForceTextValueColorToSwitchColor = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "yes", "+enablebidi", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "no", "-enablebidi", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        absolouteIndex += 1
        syntaxPosition += 1
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            .DisplayName = "spooler should retain documents after they are printed"
            .ForceTextValueColorToSwitchColor = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "yes", "+keepprintedjobs", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "no", "-keepprintedjobs", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        absolouteIndex += 1
        syntaxPosition += 1
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            ' The offline item is at index 24. Its values are +workoffline and -workoffline.
            .DisplayName = "print jobs can be queued while the computer is not connected to network"
            .ForceTextValueColorToSwitchColor = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "yes", "+workoffline", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "no", "-workoffline", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        absolouteIndex += 1
        syntaxPosition += 1
        element = InitializeMyCommandItem()
        With element
            .Index = absolouteIndex
            .DisplayName = "hold print jobs not matching the printer setup in the queue without printing"
            .ForceTextValueColorToSwitchColor = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "yes", "+enabledevq", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "no", "-enabledevq", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        absolouteIndex += 1
        syntaxPosition += 1
        element = InitializeMyCommandItem()
        ' This is the last attribute item, at index 26, so help takes index 27.
        With element
            .Index = absolouteIndex
            .DisplayName = "send completed lower priority jobs before higher priority incomplete jobs"
            .ForceTextValueColorToSwitchColor = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "yes", "+docompletefirst", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "no", "-docompletefirst", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = element
        'help
        Dim HelpItem As New MyCommandItem
        ' The help item is created with New MyCommandItem rather than InitializeMyCommandItem.
        ' Whatever that function applies to the other items is therefore not applied here; only
        ' the properties in the With block below are set.
        absolouteIndex += 1
        syntaxPosition += 1
        With HelpItem
            .Index = absolouteIndex
            .DisplayName = "Help"
            .Switch = "/?"
            ' ExecuteOnDBLClick and IsHelpItem are set only on this item. It also has no
            ' InputControlType and no AutoQuote, just the /? switch.
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = syntaxPosition
        End With
        ' Help is stored last using the same grow-then-assign pattern, so it always ends up in the
        ' final slot.
        ReDim Preserve Item.Item(absolouteIndex)
        Item.Item(absolouteIndex) = HelpItem
        ' Count is written only here, from the last index: 27 + 1 = 28. An item appended after
        ' this line would sit in the array but fall outside Count.
        Item.Count = absolouteIndex + 1
        ' The caller receives the collection with its array, Count and collection-level flags all
        ' set.
        Return Item
    End Function
End Module
