''' <summary>
''' Builds the option list for SetSPN as a MyCommandItemCollection of seven items. These are an
''' account-type combo box, three options (-p, -f, -t), an operation combo box, a positional
''' account-name field and help. The three options and the account-type box carry DependencyPolicies
''' strings that name switches offered by the Operation combo box. Each block fills tmpItem, grows
''' the Item array by one and stores the item. The two combo boxes are filled through paired
''' IncrementComboIndex and SetComboBoxData calls, whose order matters.
''' </summary>
Module SetSPN
''' <summary>
''' Returns a new collection on each call. The combo box entries depend on the sequence of
''' IncrementComboIndex calls made inside.
''' </summary>
Public Function InitializeSetSPNData() As MyCommandItemCollection
    Dim this As New MyCommandItemCollection
    With this
        'Default values for the collection
        .ExtractDataOfSelectedItemOnly = False
        .IsEndOfBranch = True
        .CurrentlySelectedItemIndex = -1 'Not used because the command does not support whatif

        'Initialize the individual items in the collection
        Dim tmpItem As New MyCommandItem
        ' Starts at -1 so the first item is Index 0 in slot 0; the last, help, ends at 6.
        Dim ItemNumber As Integer = -1
        ' Starts at 2, so SyntaxPosition runs 3 to 9 across the seven items in block order.
        Dim ItemOrdinal As Integer = 2

        'Set computer object as target. Adds a $ to the end of the account
        With tmpItem
            ' resetsnp.exe -c / -u (account name)
            tmpItem = InitializeMyCommandItem()
            ItemNumber += 1
            ItemOrdinal += 1
            .Index = ItemNumber
            .DisplayName = "Type of account name"
            ' Names -r, -s, -d and -l, which are entries of the Operation combo box further down;
            ' the numbers after each switch are kept as written.
            .DependencyPolicies = "-r^1~2,-s^1~2,-d^1~2,-l^1~2"
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            ' Called once with True, True before this box's first SetComboBoxData. Each entry then
            ' takes its index argument from an IncrementComboIndex(False, False) call, evaluated
            ' in listed order.
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "Account name is a computer account", "-c", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Account name is a user account", "-u", IncrementComboIndex(False, False))
            ' This item sets no Switch of its own; its only switch texts are -c and -u in its two
            ' combo entries.
            .ForceTextValueColorToSwitchColor = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = tmpItem

            'Suppress Progress Display    
            ' SetSpn.exe [-P]
            tmpItem = InitializeMyCommandItem()
            ItemNumber += 1
            ItemOrdinal += 1
            .Index = ItemNumber
            .DisplayName = "Suppress progress display"
            .Switch = "-p"
            ' -p, -f and -t carry the same policy string, naming -s, -q and -x from the Operation
            ' list.
            .DependencyPolicies = "-s^1~2,-q^1~2,-x^1~2"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = tmpItem

            ' Forest level query
            ' SetSpn.exe [-f]
            tmpItem = InitializeMyCommandItem()
            ItemNumber += 1
            ItemOrdinal += 1
            .Index = ItemNumber
            .DisplayName = "Perform queries at forest level"
            .Switch = "-f"
            .DependencyPolicies = "-s^1~2,-q^1~2,-x^1~2"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = tmpItem

            ' Perform query on this domain/forest
            ' SetSpn.exe [-t target]
            tmpItem = InitializeMyCommandItem()
            ItemNumber += 1
            ItemOrdinal += 1
            .Index = ItemNumber
            .DisplayName = "Perform query on this domain or forest"
            .Switch = "-t"
            .DependencyPolicies = "-s^1~2,-q^1~2,-x^1~2"
            .InputControlType = InputControlTypeEnum.TextBox
            ' -t is the only one of the three options that takes text, and it is quoted
            ' automatically.
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = tmpItem

            ' operation to perform
            ' SetSpn.exe [operation]
            tmpItem = InitializeMyCommandItem()
            ItemNumber += 1
            ItemOrdinal += 1
            .Index = ItemNumber
            .DisplayName = "Operation"
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            ' Called again with True, True before this list, so the six entries below get their
            ' own run of IncrementComboIndex(False, False) values.
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "Reset host service principal name", "-r", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Add arbitrary SPN after verifying no duplicates exist", "-s", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Delete arbitrary SPN", "-d", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "List SPNs registered to a target account", "-l", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Query for existence of SPN", "-q", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Search for duplicate SPNs", "-x", IncrementComboIndex(False, False))
            ' Both combo boxes set ForceTextValueColorToSwitchColor; the check boxes and text
            ' fields do not.
            .ForceTextValueColorToSwitchColor = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = tmpItem

            ' spn or account name
            ' SetSpn.exe [spn or account name]
            tmpItem = InitializeMyCommandItem()
            ItemNumber += 1
            ItemOrdinal += 1
            .Index = ItemNumber
            ' Has no Switch, so only its SyntaxPosition, 8, places the value relative to the
            ' operation before it.
            .DisplayName = "Account name"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = tmpItem

            'help
            Dim HelpItem As New MyCommandItem
            ItemNumber += 1
            ItemOrdinal += 1
            HelpItem.Index = ItemNumber
            HelpItem.DisplayName = "Help"
            HelpItem.Switch = "/?"
            HelpItem.ExecuteOnDBLClick = True
            HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            HelpItem.IsHelpItem = True
            HelpItem.SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = HelpItem

            ' Total count
            this.Count = ItemNumber + 1
        End With
    End With
    ' Returns the seven-item collection.
    InitializeSetSPNData = this
End Function
End Module
