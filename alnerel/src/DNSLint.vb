''' <summary>
''' Builds the DNSLint option list by growing the item array one entry at a time. A running index
''' and a running syntax position are both bumped before each item, so the item order in this code
''' sets both values. The first item, a required "Test" combo box, offers three switches, and later
''' items refer to those switches through DependencyPolicies or ExclusiveList strings that are
''' stored as written and read elsewhere. Count is only set at the very end, from the final index,
''' after the help item is appended.
''' </summary>
Module DNSLint

    Function InitializeDNSLintData() As MyCommandItemCollection
        InitializeDNSLintData.ExtractDataOfSelectedItemOnly = False
        InitializeDNSLintData.IsEndOfBranch = True
        InitializeDNSLintData.CurrentlySelectedItemIndex = -1
        With InitializeDNSLintData
            Dim AnItem As MyCommandItem

            ' The index starts at -1 and the syntax position at 2 because each item adds one to
            ' both before using them. The first item gets index 0 and position 3, the twelfth gets
            ' 11 and 14, and the help item gets 12 and 15.
            Dim lvarItemIndex As Integer = -1
            Dim lvarItemSyntaxPosition As Integer = 2
            '*******************************ITEM 1
            AnItem = Functions.InitializeMyCommandItem
            lvarItemIndex = lvarItemIndex + 1
            lvarItemSyntaxPosition = lvarItemSyntaxPosition + 1

            AnItem.Index = lvarItemIndex
            AnItem.DisplayName = "Test"
            AnItem.InputControlType = alnerel.InputControlTypeEnum.ComboBox
            AnItem.IsRequired = True

            ' ReDim with bound 2 gives three combo entries, and the Count below has to match that
            ' length.
            ReDim AnItem.ComboBoxItems.Item(2)
            AnItem.ComboBoxItems.Count = 3

            ' Each entry pairs the text shown to the user with the switch text it stands for, here
            ' /d, /ad or /ql.
            AnItem.ComboBoxItems.Item(0).DisplayName = "Domain Name Tests"
            AnItem.ComboBoxItems.Item(0).Switch = "/d"

            AnItem.ComboBoxItems.Item(1).DisplayName = "Active Directory Tests"
            AnItem.ComboBoxItems.Item(1).Switch = "/ad"

            AnItem.ComboBoxItems.Item(2).DisplayName = "DNS query tests from a list"
            AnItem.ComboBoxItems.Item(2).Switch = "/ql"

            AnItem.ForceTextValueColorToSwitchColor = True

            AnItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            AnItem.SyntaxPosition = lvarItemSyntaxPosition
            ' ReDim Preserve grows the array to the new index while keeping the items stored so
            ' far. Dropping Preserve would wipe every earlier slot.
            ReDim Preserve .Item(lvarItemIndex)
            .Item(lvarItemIndex) = AnItem

            '/d
            '*******************************ITEM 2
            AnItem = Functions.InitializeMyCommandItem
            lvarItemIndex = lvarItemIndex + 1
            lvarItemSyntaxPosition = lvarItemSyntaxPosition + 1

            AnItem.Index = lvarItemIndex
            AnItem.DisplayName = "Domain Name"
            ' The policy string starts with the /d switch from the Test item. It is stored as
            ' written, and its remaining characters are not read here.
            AnItem.DependencyPolicies = "/d^13~24"
            AnItem.InputControlType = alnerel.InputControlTypeEnum.TextBox
            AnItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            AnItem.SyntaxPosition = lvarItemSyntaxPosition
            ReDim Preserve .Item(lvarItemIndex)
            .Item(lvarItemIndex) = AnItem

            '/ad
            '*******************************ITEM 3
            AnItem = Functions.InitializeMyCommandItem
            lvarItemIndex = lvarItemIndex + 1
            lvarItemSyntaxPosition = lvarItemSyntaxPosition + 1

            AnItem.Index = lvarItemIndex
            AnItem.DisplayName = "LDAP IP Address"
            ' This item is tied to the /ad choice of the Test item in the same policy format.
            AnItem.DependencyPolicies = "/ad^14~24"
            AnItem.InputControlType = alnerel.InputControlTypeEnum.TextBox
            AnItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            AnItem.SyntaxPosition = lvarItemSyntaxPosition
            ReDim Preserve .Item(lvarItemIndex)
            .Item(lvarItemIndex) = AnItem


            '   /ql
            '*******************************ITEM 4
            AnItem = Functions.InitializeMyCommandItem
            lvarItemIndex = lvarItemIndex + 1
            lvarItemSyntaxPosition = lvarItemSyntaxPosition + 1

            AnItem.Index = lvarItemIndex
            AnItem.DisplayName = "Input File"
            ' This item is linked to the /ql choice. Unlike the others, it is a combo box with a
            ' FileOpen browse dialog.
            AnItem.DependencyPolicies = "/ql^13~24"
            AnItem.InputControlType = alnerel.InputControlTypeEnum.ComboBox

            AnItem.BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileOpen

            ' There is a single preset entry, so the bound is 0 and Count is 1.
            ReDim AnItem.ComboBoxItems.Item(0)
            AnItem.ComboBoxItems.Count = 1

            AnItem.ComboBoxItems.Item(0).DisplayName = "AutoCreate"
            AnItem.ComboBoxItems.Item(0).Switch = "autocreate"
            ' AutoQuote is set on this item, as on the report file item, which both take file
            ' paths.
            AnItem.AutoQuote = True

            AnItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            AnItem.SyntaxPosition = lvarItemSyntaxPosition
            ReDim Preserve .Item(lvarItemIndex)
            .Item(lvarItemIndex) = AnItem

            '   /c
            '*******************************ITEM 5
            AnItem = Functions.InitializeMyCommandItem
            lvarItemIndex = lvarItemIndex + 1
            lvarItemSyntaxPosition = lvarItemSyntaxPosition + 1

            AnItem.Index = lvarItemIndex
            AnItem.DisplayName = "Perform Connectivity Tests On Email Servers"
            AnItem.Switch = "/c"
            ' This item carries its own /c switch and a policy tied to /d, with a different suffix
            ' from the Domain Name item.
            AnItem.DependencyPolicies = "/d^14~24"
            AnItem.InputControlType = alnerel.InputControlTypeEnum.ComboBox

            ' Assigning a new three-element array works the same as the ReDim used in the other
            ' combo items. Count is set to 3 right after it to match.
            AnItem.ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}


            AnItem.ComboBoxItems.Count = 3

            AnItem.ComboBoxItems.Item(0).DisplayName = "IMAP"
            AnItem.ComboBoxItems.Item(0).Switch = "imap"

            AnItem.ComboBoxItems.Item(1).DisplayName = "POP3"
            AnItem.ComboBoxItems.Item(1).Switch = "pop"

            AnItem.ComboBoxItems.Item(2).DisplayName = "SMTP"
            AnItem.ComboBoxItems.Item(2).Switch = "smtp"

            AnItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            AnItem.SyntaxPosition = lvarItemSyntaxPosition
            ReDim Preserve .Item(lvarItemIndex)
            .Item(lvarItemIndex) = AnItem


            '   /no_open
            '*******************************ITEM 6
            AnItem = Functions.InitializeMyCommandItem
            lvarItemIndex = lvarItemIndex + 1
            lvarItemSyntaxPosition = lvarItemSyntaxPosition + 1

            AnItem.Index = lvarItemIndex
            AnItem.DisplayName = "Prevent Report From Automatically Opening"
            ' The checkbox items carry only a switch and no value, so their DisplayName is the
            ' only other text they hold.
            AnItem.Switch = "/no_open"
            AnItem.InputControlType = alnerel.InputControlTypeEnum.CheckBox

            AnItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            AnItem.SyntaxPosition = lvarItemSyntaxPosition
            ReDim Preserve .Item(lvarItemIndex)
            .Item(lvarItemIndex) = AnItem


            '   /r
            '*******************************ITEM 7
            AnItem = Functions.InitializeMyCommandItem
            lvarItemIndex = lvarItemIndex + 1
            lvarItemSyntaxPosition = lvarItemSyntaxPosition + 1

            AnItem.Index = lvarItemIndex
            AnItem.DisplayName = "Report File"
            AnItem.Switch = "/r"
            AnItem.InputControlType = alnerel.InputControlTypeEnum.TextBox

            ' The report path uses a FileSave dialog and AutoQuote, so a chosen path containing
            ' spaces stays as one argument.
            AnItem.BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileSave
            AnItem.AutoQuote = True

            AnItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            AnItem.SyntaxPosition = lvarItemSyntaxPosition
            ReDim Preserve .Item(lvarItemIndex)
            .Item(lvarItemIndex) = AnItem


            '   /t
            '*******************************ITEM 8
            AnItem = Functions.InitializeMyCommandItem
            lvarItemIndex = lvarItemIndex + 1
            lvarItemSyntaxPosition = lvarItemSyntaxPosition + 1

            AnItem.Index = lvarItemIndex
            AnItem.DisplayName = "Output To Text File"
            AnItem.Switch = "/t"
            AnItem.InputControlType = alnerel.InputControlTypeEnum.CheckBox

            AnItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            AnItem.SyntaxPosition = lvarItemSyntaxPosition
            ReDim Preserve .Item(lvarItemIndex)
            .Item(lvarItemIndex) = AnItem

            '   /test_tcp
            '*******************************ITEM 9
            AnItem = Functions.InitializeMyCommandItem
            lvarItemIndex = lvarItemIndex + 1
            lvarItemSyntaxPosition = lvarItemSyntaxPosition + 1

            AnItem.Index = lvarItemIndex
            AnItem.DisplayName = "Test TCP Port 53"
            AnItem.Switch = "/test_tcp"
            ' ExclusiveList holds two comma-separated entries written in the same switch^suffix
            ' form as the dependency policies, one for /d and one for /ad.
            AnItem.ExclusiveList = "/d^14~24,/ad^14~24"

            AnItem.InputControlType = alnerel.InputControlTypeEnum.CheckBox
            AnItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            AnItem.SyntaxPosition = lvarItemSyntaxPosition
            ReDim Preserve .Item(lvarItemIndex)
            .Item(lvarItemIndex) = AnItem

            '   /s
            '*******************************ITEM 10
            AnItem = Functions.InitializeMyCommandItem
            lvarItemIndex = lvarItemIndex + 1
            lvarItemSyntaxPosition = lvarItemSyntaxPosition + 1

            AnItem.Index = lvarItemIndex
            AnItem.DisplayName = "Bypass Inter NIC Who is Lookup"
            AnItem.Switch = "/s"
            ' This item's policy string starts with /ad.
            AnItem.DependencyPolicies = "/ad^13~24"
            AnItem.InputControlType = alnerel.InputControlTypeEnum.TextBox

            AnItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            AnItem.SyntaxPosition = lvarItemSyntaxPosition
            ReDim Preserve .Item(lvarItemIndex)
            .Item(lvarItemIndex) = AnItem

            '   /v
            '*******************************ITEM 11
            AnItem = Functions.InitializeMyCommandItem
            lvarItemIndex = lvarItemIndex + 1
            lvarItemSyntaxPosition = lvarItemSyntaxPosition + 1

            AnItem.Index = lvarItemIndex
            AnItem.DisplayName = "Verbose Output"
            AnItem.Switch = "/v"

            AnItem.InputControlType = alnerel.InputControlTypeEnum.CheckBox

            AnItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            AnItem.SyntaxPosition = lvarItemSyntaxPosition
            ReDim Preserve .Item(lvarItemIndex)
            .Item(lvarItemIndex) = AnItem

            '  /y
            '*******************************ITEM 12
            AnItem = Functions.InitializeMyCommandItem
            lvarItemIndex = lvarItemIndex + 1
            lvarItemSyntaxPosition = lvarItemSyntaxPosition + 1

            AnItem.Index = lvarItemIndex
            AnItem.DisplayName = "Overwrite Existing Report File Without Prompting"
            AnItem.Switch = "/y"

            AnItem.InputControlType = alnerel.InputControlTypeEnum.CheckBox
            AnItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            AnItem.SyntaxPosition = lvarItemSyntaxPosition
            ReDim Preserve .Item(lvarItemIndex)
            .Item(lvarItemIndex) = AnItem


            ' The help item is declared directly rather than built through
            ' Functions.InitializeMyCommandItem. It uses the same counters, so it always lands
            ' after the last option.
            Dim HelpItem As MyCommandItem
            With HelpItem
                ' These increments take place inside the With block, so the help item gets the
                ' next index and syntax position in turn.
                lvarItemIndex = lvarItemIndex + 1
                lvarItemSyntaxPosition = lvarItemSyntaxPosition + 1

                .Index = lvarItemIndex
                .DisplayName = "Help"
                .Switch = "/?"


                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = lvarItemSyntaxPosition


            End With
            ' This is the last growth of the array. Any item added after this point would also
            ' need the Count line below to run after it.
            ReDim Preserve .Item(lvarItemIndex)
            .Item(lvarItemIndex) = HelpItem

            ' Count is derived from the array rather than fixed beforehand: the last index is 12,
            ' so Count is 13, matching the array length.
            .Count = lvarItemIndex + 1
        End With
    End Function


End Module
