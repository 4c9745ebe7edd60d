''' <summary>
''' Builds the whoami option list by growing an array one item at a time with ReDim Preserve, so
''' Count is set only at the end. Syntax positions start from the shared globalNextSyntaxPosition_,
''' which each call raises by one. Mutual exclusion comes from ExclusiveList strings and the
''' ExclusiveToAll flag on /all, with /fo and /nh exempt. /fo and /nh also carry DependencyPolicies
''' strings that name other switches.
''' </summary>
Module WhoAmI
    Public Function InitializeWhoAmIData() As MyCommandItemCollection
        Dim newItem As MyCommandItem = Nothing

        Dim Result As New MyCommandItemCollection
        Result.ExtractDataOfSelectedItemOnly = False
        Result.IsEndOfBranch = True
        Result.CurrentlySelectedItemIndex = -1
        ' newIndex starts at -1 and each block raises it before use, so the first item gets 0.
        ' Worked example: with eight items, the last gets Index 7.
        Dim newIndex As Integer = -1

        ' This changes shared state on every call. If the global is 5 on entry, it becomes 6; the
        ' first item then gets position 7 and Help, the eighth item, gets 14.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1

        Dim newSyntaxPosition As Integer = globalNextSyntaxPosition_

        ' Items here start from InitializeMyCommandItem rather than from Nothing as in the SecEdit
        ' modules; only Help below starts from Nothing.
        newItem = InitializeMyCommandItem()
        newIndex = newIndex + 1
        newSyntaxPosition = newSyntaxPosition + 1
        newItem.Index = newIndex
        newItem.DisplayName = "display user name / logon ID"
        ' Entries in ExclusiveList are separated by "-". Here they are switches, but the other
        ' items name this combo by its DisplayName, so renaming it means editing those lists too.
        newItem.ExclusiveList = "/all-/user-/groups-/priv-"
        newItem.ForceTextValueColorToSwitchColor = True
        newItem.InputControlType = InputControlTypeEnum.ComboBox

        ' The call with (True, True) comes before this combo's entries and its result is ignored.
        ' Each entry then takes its index from IncrementComboIndex(False, False), so the order of
        ' these calls sets the entry indices.
        IncrementComboIndex(True, True)
        SetComboBoxData(newItem.ComboBoxItems, "Display the user name in User Principal Name (UPN) format", "/upn", IncrementComboIndex(False, False))
        SetComboBoxData(newItem.ComboBoxItems, "Display the user name in Fully Qualified Distinguished Name (FQDN) format", "/fqdn", IncrementComboIndex(False, False))
        SetComboBoxData(newItem.ComboBoxItems, "Display the logon ID of the current user", "/logonid", IncrementComboIndex(False, False))

        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newItem.SyntaxPosition = newSyntaxPosition
        ' ReDim Preserve grows the array to newIndex+1 slots and keeps the earlier items. It must
        ' run before the assignment below, or that slot would not exist.
        ReDim Preserve Result.Item(newIndex)
        Result.Item(newIndex) = newItem

        newItem = InitializeMyCommandItem()
        newIndex = newIndex + 1
        newSyntaxPosition = newSyntaxPosition + 1
        newItem.Index = newIndex
        newItem.DisplayName = "Display current user information with security identifier"
        newItem.Switch = "/user"
        ' This list mixes the /all switch with the combo's display name, so the two are matched by
        ' different text forms.
        newItem.ExclusiveList = "/all-display user name / logon ID-"
        newItem.InputControlType = InputControlTypeEnum.CheckBox
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newItem.SyntaxPosition = newSyntaxPosition
        ReDim Preserve Result.Item(newIndex)
        Result.Item(newIndex) = newItem

        newItem = InitializeMyCommandItem()
        newIndex = newIndex + 1
        newSyntaxPosition = newSyntaxPosition + 1
        newItem.Index = newIndex
        newItem.DisplayName = "Display current user group membership , account type, security identifiers and attributes"
        newItem.Switch = "/groups"
        newItem.ExclusiveList = "/all-display user name / logon ID-"
        newItem.InputControlType = InputControlTypeEnum.CheckBox
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newItem.SyntaxPosition = newSyntaxPosition
        ReDim Preserve Result.Item(newIndex)
        Result.Item(newIndex) = newItem


        newItem = InitializeMyCommandItem()
        newIndex = newIndex + 1
        newSyntaxPosition = newSyntaxPosition + 1
        newItem.Index = newIndex
        newItem.DisplayName = "Displays security privileges of the current user"
        newItem.Switch = "/priv"
        newItem.ExclusiveList = "/all-display user name / logon ID-"
        newItem.InputControlType = InputControlTypeEnum.CheckBox
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newItem.SyntaxPosition = newSyntaxPosition
        ReDim Preserve Result.Item(newIndex)
        Result.Item(newIndex) = newItem

        newItem = InitializeMyCommandItem()
        newIndex = newIndex + 1
        newSyntaxPosition = newSyntaxPosition + 1
        newItem.Index = newIndex
        newItem.DisplayName = "Display all"
        newItem.Switch = "/all"
        ' /all is flagged ExclusiveToAll. Items marked ExemptFromExclusiveToAll, here /fo and /nh,
        ' are the ones outside that exclusion.
        newItem.ExclusiveToAll = True
        newItem.InputControlType = InputControlTypeEnum.CheckBox
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newItem.SyntaxPosition = newSyntaxPosition
        ReDim Preserve Result.Item(newIndex)
        Result.Item(newIndex) = newItem


        newItem = InitializeMyCommandItem()
        newIndex = newIndex + 1
        newSyntaxPosition = newSyntaxPosition + 1
        newItem.Index = newIndex
        newItem.DisplayName = "output format"
        newItem.Switch = "/fo"
        ' Entries are separated by commas, and each starts with the text of a switch defined
        ' above. Renaming /user, /groups, /priv or /all means updating this string.
        newItem.DependencyPolicies = "/user^1~2,/groups^1~2,/priv^1~2,/all^1~2"
        newItem.ExemptFromExclusiveToAll = True
        newItem.InputControlType = InputControlTypeEnum.ComboBox


        IncrementComboIndex(True, True)
        SetComboBoxData(newItem.ComboBoxItems, "table", "table", IncrementComboIndex(False, False))
        SetComboBoxData(newItem.ComboBoxItems, "list", "list", IncrementComboIndex(False, False))
        SetComboBoxData(newItem.ComboBoxItems, "comma separated values", "csv", IncrementComboIndex(False, False))
        ' /fo is a ComboBox whose values are the second arguments above: table, list, csv.
        newItem.AutoQuote = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newItem.SyntaxPosition = newSyntaxPosition
        ReDim Preserve Result.Item(newIndex)
        Result.Item(newIndex) = newItem

        newItem = InitializeMyCommandItem()
        newIndex = newIndex + 1
        newSyntaxPosition = newSyntaxPosition + 1
        newItem.Index = newIndex
        newItem.DisplayName = "no Column Header"
        newItem.Switch = "/nh"
        ' These entries name /fo together with a value, "table" or "csv", so they must match the
        ' /fo switch and those combo values exactly; "list" is not named.
        newItem.DependencyPolicies = "/fo table^14~24,/fo csv^14~24"
        newItem.ExemptFromExclusiveToAll = True
        newItem.InputControlType = InputControlTypeEnum.CheckBox
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newItem.SyntaxPosition = newSyntaxPosition
        ReDim Preserve Result.Item(newIndex)
        Result.Item(newIndex) = newItem

        ' Help starts from Nothing instead of InitializeMyCommandItem, so its unset fields keep
        ' their default values.
        Dim newItem3 As MyCommandItem = Nothing
        newIndex = newIndex + 1
        newSyntaxPosition = newSyntaxPosition + 1
        newItem3.Index = newIndex
        newItem3.DisplayName = "Help"
        newItem3.Switch = "/?"
        newItem3.ExecuteOnDBLClick = True
        newItem3.PermanentBgColor = globalHelpItemBackgroundColoR_
        newItem3.IsHelpItem = True
        newItem3.SyntaxPosition = newSyntaxPosition
        ReDim Preserve Result.Item(newIndex)
        Result.Item(newIndex) = newItem3


        ' Count comes from the last index used. Worked example: eight items give newIndex 7 and
        ' Count 8.
        Result.Count = newIndex + 1
        Return Result
    End Function
End Module
