''' <summary>
''' Builds, as a MyCommandItemCollection, the full option list for a command whose switches include
''' /domain:, /add, /remove, /verify and /reset. Each MyCommandItem pairs a display name with the
''' switch text it carries and the input control that collects its value. Entries are appended one
''' at a time by growing the Item array with ReDim Preserve, so array order is list order, Index
''' equals the array slot and SyntaxPosition runs three ahead of it. A Help entry is always appended
''' last, and Count is set only after that. Rules linking entries are stored as strings on them;
''' nothing in this function evaluates them.
''' </summary>
Module NetDom_Trust
    Public Function InitializeNetDomTrustData() As MyCommandItemCollection

        ' The function's own name is its return variable, so these flags and every entry below are
        ' written straight into the collection that is returned.
        InitializeNetDomTrustData.ExtractDataOfSelectedItemOnly = False
        InitializeNetDomTrustData.IsEndOfBranch = True
        ' -1 lies below every real Index, which starts at 0 with the first entry.
        InitializeNetDomTrustData.CurrentlySelectedItemIndex = -1


        ' i is the array slot of the entry being built and k its SyntaxPosition. Both rise by one
        ' before each entry, so k always equals i + 3: the first entry gets Index 0 and
        ' SyntaxPosition 3, the second Index 1 and SyntaxPosition 4.
        Dim i As Integer = -1
        Dim k As Integer = 2


        Dim tmpCommandItem As New MyCommandItem
        ' The New instance is replaced at once by InitializeMyCommandItem(). The same reset runs
        ' before every later entry, so each one starts from that builder's values rather than from
        ' the settings of the entry before it.
        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Trusting Domain Name"
        ' This entry sets no Switch, unlike every other entry in the list. It and the next entry
        ' are the only ones marked IsRequired and AutoQuote, and the only ones using the group 3
        ' background; every later option uses group 1.
        tmpCommandItem.IsRequired = True
        tmpCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpCommandItem.AutoQuote = True
        tmpCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ' ReDim Preserve grows Item to exactly i + 1 slots and keeps the entries already stored,
        ' so the new entry always lands in the last slot. Every entry below repeats this pattern,
        ' which keeps Index equal to the array slot.
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Trusted Domain Name"
        tmpCommandItem.Switch = "/domain:"
        tmpCommandItem.IsRequired = True
        tmpCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpCommandItem.AutoQuote = True
        ' ConcatenateTextValueToPrevText is set on each TextBox and ComboBox entry after the first
        ' and on none of the CheckBox entries.
        tmpCommandItem.ConcatenateTextValueToPrevText = True
        tmpCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Trusted Domain User"
        tmpCommandItem.Switch = "/userD:"
        ' DependencyPolicies is a comma-separated string. Each part names a switch or display
        ' name, then a caret, then two numbers joined by a tilde. Here the single part ties this
        ' entry to the /domain: switch of the entry just above.
        tmpCommandItem.DependencyPolicies = "/domain:^14~24"
        tmpCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpCommandItem.ConcatenateTextValueToPrevText = True
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Trusted Domain Password"
        tmpCommandItem.Switch = "/passwordD:"
        ' Chains the password to the user entry above it, the same way the user entry is chained
        ' to /domain:.
        tmpCommandItem.DependencyPolicies = "/userd:^14~24"
        tmpCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' IsPassword is set on all three password entries: this one, Trusting Domain Password and
        ' New Realm Trust Password.
        tmpCommandItem.IsPassword = True
        tmpCommandItem.ConcatenateTextValueToPrevText = True
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Trusting Domain User"
        tmpCommandItem.Switch = "/userO:"
        ' The Trusting Domain Name entry has no Switch, so this dependency names it by its
        ' DisplayName instead of by a switch.
        tmpCommandItem.DependencyPolicies = "Trusting Domain Name^14~24"
        tmpCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpCommandItem.ConcatenateTextValueToPrevText = True
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Trusting Domain Password"
        tmpCommandItem.Switch = "/passwordO:"
        ' Mirrors the trusted-side pair above: this password depends on the /usero: switch text,
        ' in the same way Trusted Domain Password depends on /userd:.
        tmpCommandItem.DependencyPolicies = "/usero:^14~24"
        tmpCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpCommandItem.IsPassword = True
        tmpCommandItem.ConcatenateTextValueToPrevText = True
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Verify"
        tmpCommandItem.Switch = "/verify"
        ' CheckBox entries set only a switch and a background. They never set
        ' ConcatenateTextValueToPrevText, AutoQuote or IsRequired.
        tmpCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Reset Trust Passwords"
        tmpCommandItem.Switch = "/reset"
        tmpCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "New Realm Trust Password"
        tmpCommandItem.Switch = "/passwordT:"
        ' Holds four comma-separated conditions. Two of them join two switches with a plus sign:
        ' /add+/oneside: and /add+/realm. Those two carry 13 before the tilde, while the
        ' single-switch conditions /add and /reset carry 14.
        tmpCommandItem.DependencyPolicies = "/add+/oneside:^13~24,/add^14~24,/reset^14~24,/add+/realm^13~24"
        tmpCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpCommandItem.IsPassword = True
        tmpCommandItem.ConcatenateTextValueToPrevText = True
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Add Trust"
        tmpCommandItem.Switch = "/add"
        ' Add Trust and Remove Trust each list the other's switch, followed by a dash, in
        ' ExclusiveList. Renaming either switch means updating the other entry's list as well.
        tmpCommandItem.ExclusiveList = "/remove-"
        tmpCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Remove Trust"
        tmpCommandItem.Switch = "/remove"
        tmpCommandItem.ExclusiveList = "/add-"
        tmpCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Two Way"
        tmpCommandItem.Switch = "/twoway"
        tmpCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Realm"
        tmpCommandItem.Switch = "/realm"
        ' Realm depends only on /add. New Realm Trust Password above names both /add on its own
        ' and the /add+/realm pair.
        tmpCommandItem.DependencyPolicies = "/add^14~24"
        tmpCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Kerberos"
        tmpCommandItem.Switch = "/kerberos"
        tmpCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Transitive"
        tmpCommandItem.Switch = "/transitive"
        ' The colon sits in ComboboxOnlySwitch rather than in Switch, and the choices come from
        ' the shared yesNoCombO_ list. The same pair of settings recurs on Quarantine, Enable SID
        ' History, Forest Transitive, Selective Authentication, Cross Organization and Enable TGT
        ' delegation.
        tmpCommandItem.ComboboxOnlySwitch = ":"
        tmpCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        tmpCommandItem.ComboBoxItems = yesNoCombO_
        tmpCommandItem.ConcatenateTextValueToPrevText = True
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "One Side"
        ' Unlike the yesNoCombO_ entries, One Side keeps its colon inside Switch, sets no
        ' ComboboxOnlySwitch and builds its own list of choices below. Its conditions accept
        ' either /add or /remove.
        tmpCommandItem.Switch = "/oneside:"
        tmpCommandItem.DependencyPolicies = "/add^14~24,/remove^14~24"
        tmpCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        ' Count must agree with the array. ReDim Item(1) gives slots 0 and 1, which are the two
        ' choices filled next. Because it has no Preserve, it discards any items the list held
        ' from InitializeMyCommandItem.
        tmpCommandItem.ComboBoxItems.Count = 2
        ReDim tmpCommandItem.ComboBoxItems.Item(1)
        ' Each choice shows a capitalised DisplayName and carries a lower-case Switch.
        tmpCommandItem.ComboBoxItems.Item(0).DisplayName = "Trusted"
        tmpCommandItem.ComboBoxItems.Item(0).Switch = "trusted"
        tmpCommandItem.ComboBoxItems.Item(1).DisplayName = "Trusting"
        tmpCommandItem.ComboBoxItems.Item(1).Switch = "trusting"
        tmpCommandItem.ConcatenateTextValueToPrevText = True
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Forcefully Remove Trust"
        tmpCommandItem.Switch = "/force"
        ' This check box is conditioned only on /remove, one of the two switches One Side's
        ' conditions also name.
        tmpCommandItem.DependencyPolicies = "/remove^14~24"
        tmpCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Quarantine"
        tmpCommandItem.Switch = "/quarantine"
        tmpCommandItem.ComboboxOnlySwitch = ":"
        tmpCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        tmpCommandItem.ComboBoxItems = yesNoCombO_
        tmpCommandItem.ConcatenateTextValueToPrevText = True
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Name Suffixes"
        ' Name Suffixes has no condition of its own, but Toggle Suffix below depends on this
        ' switch text, colon included.
        tmpCommandItem.Switch = "/namesuffixes:"
        tmpCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpCommandItem.ConcatenateTextValueToPrevText = True
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Toggle Suffix"
        tmpCommandItem.Switch = "/togglesuffix:"
        ' Refers to the exact Switch string of the Name Suffixes entry above, trailing colon and
        ' all.
        tmpCommandItem.DependencyPolicies = "/namesuffixes:^14~24"
        tmpCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpCommandItem.ConcatenateTextValueToPrevText = True
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Enable SID History"
        tmpCommandItem.Switch = "/enablesidhistory"
        tmpCommandItem.ComboboxOnlySwitch = ":"
        tmpCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        tmpCommandItem.ComboBoxItems = yesNoCombO_
        tmpCommandItem.ConcatenateTextValueToPrevText = True
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Forest Transitive"
        tmpCommandItem.Switch = "/foresttransitive"
        tmpCommandItem.ComboboxOnlySwitch = ":"
        tmpCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        tmpCommandItem.ComboBoxItems = yesNoCombO_
        tmpCommandItem.ConcatenateTextValueToPrevText = True
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Selective Authentication"
        tmpCommandItem.Switch = "/selectiveauth"
        tmpCommandItem.ComboboxOnlySwitch = ":"
        tmpCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        tmpCommandItem.ComboBoxItems = yesNoCombO_
        tmpCommandItem.ConcatenateTextValueToPrevText = True
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Cross Organization"
        tmpCommandItem.Switch = "/crossorganization"
        tmpCommandItem.ComboboxOnlySwitch = ":"
        tmpCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        tmpCommandItem.ComboBoxItems = yesNoCombO_
        tmpCommandItem.ConcatenateTextValueToPrevText = True
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        ' This entry and the three after it are plain text boxes with a colon-ended switch and no
        ' dependency or exclusion rules.
        tmpCommandItem.DisplayName = "Add Top Level Name"
        tmpCommandItem.Switch = "/addtln:"
        tmpCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpCommandItem.ConcatenateTextValueToPrevText = True
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Add Top Level Name Exclusion"
        tmpCommandItem.Switch = "/addtlnex:"
        tmpCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpCommandItem.ConcatenateTextValueToPrevText = True
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Remove Top Level Name"
        tmpCommandItem.Switch = "/removetln:"
        tmpCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpCommandItem.ConcatenateTextValueToPrevText = True
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Remove Top Level Name Exclusion"
        tmpCommandItem.Switch = "/removetlnex:"
        tmpCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpCommandItem.ConcatenateTextValueToPrevText = True
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Use secure credentials popup"
        ' Verify's option list builds an entry with this same DisplayName, Switch and control
        ' type.
        tmpCommandItem.Switch = "/securepasswordprompt"
        tmpCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Enable TGT delegation"
        ' This is the last yesNoCombO_ entry and the last option before Help, so it gets Index 29
        ' and SyntaxPosition 32.
        tmpCommandItem.Switch = "/enabletgtdelegation"
        tmpCommandItem.ComboboxOnlySwitch = ":"
        tmpCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        tmpCommandItem.ComboBoxItems = yesNoCombO_
        tmpCommandItem.ConcatenateTextValueToPrevText = True
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = tmpCommandItem

        'Add Help Item
        Dim HelpCommandItem As New MyCommandItem

        ' Help is built with New MyCommandItem rather than InitializeMyCommandItem, so it starts
        ' from the type's own defaults and sets no InputControlType. Appended after the thirty
        ' option entries, it gets Index 30 and SyntaxPosition 33.
        i = i + 1
        k = k + 1
        HelpCommandItem.Index = i
        HelpCommandItem.DisplayName = "Help"
        HelpCommandItem.Switch = "/?"
        ' ExecuteOnDBLClick and IsHelpItem are set on this entry and on no other entry in the
        ' list.
        HelpCommandItem.ExecuteOnDBLClick = True
        HelpCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpCommandItem.IsHelpItem = True
        HelpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomTrustData.Item(i)
        InitializeNetDomTrustData.Item(i) = HelpCommandItem

        ' Count is derived from the final i rather than typed in, so it stays equal to the array
        ' length: i ends at 30, giving Count 31. Any entry appended after this line would be left
        ' out of Count.
        InitializeNetDomTrustData.Count = i + 1

    End Function

End Module
