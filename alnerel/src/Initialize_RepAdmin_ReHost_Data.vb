''' <summary>
''' Builds the parameter list for a repadmin rehost command line. It creates a leaf collection and
''' appends one MyCommandItem per parameter, in command-line order, with Index and SyntaxPosition
''' rising by one per item. The list holds three positional values, then switch items, then a help
''' item, and Count is set after the help item. The function reads globalNextSyntaxPosition_ but
''' never changes it, so the caller decides the base from which the positions are counted.
''' </summary>
Module Initialize_RepAdmin_ReHost_Data
    Public Function InitializeRepAdminReHostData() As MyCommandItemCollection
        Dim CmdItms As New MyCommandItemCollection
        With CmdItms
            ' Every item's data is collected, not only the selected item's, and IsEndOfBranch is
            ' set; none of the items below is given a SubCommandsCollection here.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies below the 0-based indexes assigned below, so the list starts with no item
            ' selected.
            .CurrentlySelectedItemIndex = -1
        End With
        Dim NewCmdItem As New MyCommandItem
        Dim NewHelpItem As MyCommandItem
        ' Both counters are raised before each item is filled, so the first item gets Index 0 and
        ' a SyntaxPosition one above globalNextSyntaxPosition_. For example, with the global at 4,
        ' DSA gets 5, Naming context 6 and Retry failed DC binding 12.
        Dim iIndex As Integer = -1
        Dim iSyntaxPosition As Integer = globalNextSyntaxPosition_
        With CmdItms

            'DSA (mandatory)
            NewCmdItem = InitializeMyCommandItem()
            iIndex += 1
            iSyntaxPosition += 1
            NewCmdItem.Index = iIndex
            NewCmdItem.DisplayName = "DSA"
            NewCmdItem.AutoQuote = True
            NewCmdItem.IsRequired = True
            NewCmdItem.InputControlType = InputControlTypeEnum.TextBox '1 - Textbox
            NewCmdItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            NewCmdItem.SyntaxPosition = iSyntaxPosition
            ' ReDim Preserve grows the array by one slot and keeps the earlier items, so slot
            ' iIndex exists before the assignment and each item's Index equals its slot.
            ReDim Preserve .Item(iIndex)
            .Item(iIndex) = NewCmdItem

            'Naming context (mandatory)
            NewCmdItem = InitializeMyCommandItem()
            iIndex += 1
            iSyntaxPosition += 1
            NewCmdItem.Index = iIndex
            NewCmdItem.DisplayName = "Naming context"
            NewCmdItem.IsRequired = True
            NewCmdItem.InputControlType = InputControlTypeEnum.TextBox '1 - Textbox
            NewCmdItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            NewCmdItem.SyntaxPosition = iSyntaxPosition
            ReDim Preserve .Item(iIndex)
            .Item(iIndex) = NewCmdItem

            'Good source DSA address (optional)
            NewCmdItem = InitializeMyCommandItem()
            iIndex += 1
            iSyntaxPosition += 1
            NewCmdItem.Index = iIndex
            NewCmdItem.DisplayName = "Good source DSA address"
            NewCmdItem.InputControlType = InputControlTypeEnum.TextBox '1 - Textbox
            NewCmdItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            NewCmdItem.SyntaxPosition = iSyntaxPosition
            ReDim Preserve .Item(iIndex)
            .Item(iIndex) = NewCmdItem

            'Application (optional)
            NewCmdItem = InitializeMyCommandItem()
            iIndex += 1
            iSyntaxPosition += 1
            NewCmdItem.Index = iIndex
            NewCmdItem.DisplayName = "Application"
            ' A CheckBox item carries only its switch, with no typed value, unlike the first three
            ' entries, which are given no Switch here and supply bare positional values.
            NewCmdItem.Switch = "/application"
            NewCmdItem.InputControlType = InputControlTypeEnum.CheckBox '2 - Checkbox only - no edit box
            NewCmdItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            NewCmdItem.SyntaxPosition = iSyntaxPosition
            ReDim Preserve .Item(iIndex)
            .Item(iIndex) = NewCmdItem

            'Home server DNS name (optional)
            NewCmdItem = InitializeMyCommandItem()
            iIndex += 1
            iSyntaxPosition += 1
            NewCmdItem.Index = iIndex
            NewCmdItem.DisplayName = "Home server DNS name"
            NewCmdItem.Switch = "/homeserver:"
            NewCmdItem.InputControlType = InputControlTypeEnum.TextAndCheckBox '6 - Optional DC textbox for LDAP command
            NewCmdItem.ConcatenateTextValueToPrevText = True
            NewCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            NewCmdItem.SyntaxPosition = iSyntaxPosition
            ReDim Preserve .Item(iIndex)
            .Item(iIndex) = NewCmdItem

            'Domain\User (optional)
            NewCmdItem = InitializeMyCommandItem()
            iIndex += 1
            iSyntaxPosition += 1
            NewCmdItem.Index = iIndex
            NewCmdItem.DisplayName = "Domain\User"
            NewCmdItem.Switch = "/u:"
            NewCmdItem.AutoQuote = True
            ' The user, password and retry items use group numbers 5, 6 and 74, the same numbers
            ' as in the lingering-objects list, so the two commands share them.
            NewCmdItem.SharedValuesGroupIndex = 5
            NewCmdItem.ConcatenateTextValueToPrevText = True
            NewCmdItem.InputControlType = InputControlTypeEnum.TextBox '1 - Textbox
            NewCmdItem.BrowseDialogType = BrowseDialogTypeStruct.Users
            NewCmdItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            NewCmdItem.SyntaxPosition = iSyntaxPosition
            ReDim Preserve .Item(iIndex)
            .Item(iIndex) = NewCmdItem

            'User's password (optional)
            NewCmdItem = InitializeMyCommandItem()
            iIndex += 1
            iSyntaxPosition += 1
            NewCmdItem.Index = iIndex
            NewCmdItem.DisplayName = "User's password"
            ' The policy string begins with /u:, the Switch of the Domain\User item above, which
            ' ties the password entry to that item. The lingering-objects list uses the same
            ' string.
            NewCmdItem.DependencyPolicies = "/u:^1~2"
            NewCmdItem.Switch = "/pw:"
            NewCmdItem.SharedValuesGroupIndex = 6
            NewCmdItem.IsRequired = True
            NewCmdItem.ConcatenateTextValueToPrevText = True
            NewCmdItem.InputControlType = InputControlTypeEnum.TextBox '1 - Textbox
            NewCmdItem.IsPassword = True
            NewCmdItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            NewCmdItem.SyntaxPosition = iSyntaxPosition
            ReDim Preserve .Item(iIndex)
            .Item(iIndex) = NewCmdItem

            'Retry failed DC binding (optional)
            NewCmdItem = InitializeMyCommandItem()
            iIndex += 1
            iSyntaxPosition += 1
            NewCmdItem.Index = iIndex
            NewCmdItem.DisplayName = "Retry failed DC binding"
            NewCmdItem.Switch = "/retry"
            NewCmdItem.InputControlType = InputControlTypeEnum.CheckBox '2 - Checkbox only - no edit box
            NewCmdItem.SharedValuesGroupIndex = 74
            NewCmdItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            NewCmdItem.SyntaxPosition = iSyntaxPosition
            ReDim Preserve .Item(iIndex)
            .Item(iIndex) = NewCmdItem

            'Help item (always present)
            NewHelpItem = New MyCommandItem
            iIndex += 1
            iSyntaxPosition += 1
            NewHelpItem.Index = iIndex
            NewHelpItem.DisplayName = "Help"
            NewHelpItem.Switch = "/help:rehost"
            NewHelpItem.ExecuteOnDBLClick = True
            NewHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            NewHelpItem.IsHelpItem = True
            NewHelpItem.SyntaxPosition = globalNextSyntaxPosition_
            ReDim Preserve .Item(iIndex)
            .Item(iIndex) = NewHelpItem

            ' With eight parameters plus the help item, iIndex ends at 8 and Count becomes 9,
            ' which matches the array length.
            .Count = iIndex + 1
        End With
        Return CmdItms
    End Function
End Module
