Module Initialize_RepAdmin_DNS_Lookup_Host_Name_Data
    ''' <summary>
    ''' Field list for the host name branch of "/dnslookup". InitializeRepAdminDNSLookupData calls
    ''' it while globalNextSyntaxPosition_ is raised by one.
    ''' </summary>
    Public Function InitializeRepAdminDNSLookupHostNameData() As MyCommandItemCollection
        'here we initialize the data for the  "/dnslookup" subcommand of "repadmin.exe" program
        Dim C As New MyCommandItemCollection
        C.ExtractDataOfSelectedItemOnly = False
        C.IsEndOfBranch = True
        C.CurrentlySelectedItemIndex = -1

        Dim CI As New MyCommandItem
        Dim x As Integer = -1
        ' A copy of the raised global value, so this list's positions start one higher than the
        ' sibling-level items. The global itself is left alone.
        Dim localSyntaxPositioN_ As Integer = globalNextSyntaxPosition_

        'now list the commandItem
        '---------------------------------------------------------------------------
        localSyntaxPositioN_ += 1
        CI = InitializeMyCommandItem()
        x += 1 'the key must be this automatic sequential number
        CI.Index = x
        CI.DisplayName = "DNS host name"
        CI.AutoQuote = True
        CI.IsRequired = True
        CI.InputControlType = InputControlTypeEnum.TextBox
        CI.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        CI.SyntaxPosition = localSyntaxPositioN_

        ' ReDim Preserve grows the array by one and keeps earlier items.
        ReDim Preserve C.Item(x)
        C.Item(x) = CI
        '---------------------------------------------------------------------------
        CI = InitializeMyCommandItem()
        x += 1 'the key must be this automatic sequential number
        localSyntaxPositioN_ += 1
        CI.Index = x
        CI.DisplayName = "DNS resolver flags"
        CI.InputControlType = InputControlTypeEnum.ComboBox
        CI.IsRequired = True
        CI.AutoQuote = True
        ' Called once with True, True before any entry, and its result is discarded. Each entry
        ' then takes its index from a (False, False) call, so entry indexes follow the order the
        ' entries are listed in.
        IncrementComboIndex(True, True)
        ' The values are single bits passed as hex text: 0x1, 0x2, 0x4, 0x8 and 0x10 (16).
        ' Reordering these lines changes which index each entry gets.
        SetComboBoxData(CI.ComboBoxItems, "DNSRESL FLUSH CACHE", "0x1", IncrementComboIndex(False, False))
        SetComboBoxData(CI.ComboBoxItems, "DNSRESL FLUSH CACHE ON ERROR", "0x2", IncrementComboIndex(False, False))
        SetComboBoxData(CI.ComboBoxItems, "DNSRESL GET IPV4 ONLY", "0x4", IncrementComboIndex(False, False))
        SetComboBoxData(CI.ComboBoxItems, "DNSRESL GET IPV6 ONLY", "0x8", IncrementComboIndex(False, False))
        SetComboBoxData(CI.ComboBoxItems, "DNSRESL PREFER IPV4", "0x10", IncrementComboIndex(False, False))
        CI.ForceTextValueColorToSwitchColor = True
        CI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CI.SyntaxPosition = localSyntaxPositioN_

        ReDim Preserve C.Item(x)
        C.Item(x) = CI

        '---------------------------------------------------------------------------
        CI = InitializeMyCommandItem()
        x += 1 'the key must be this automatic sequential number
        localSyntaxPositioN_ += 1
        CI.Index = x
        CI.DisplayName = "Home server DNS name"
        CI.Switch = "/homeserver:"
        CI.InputControlType = InputControlTypeEnum.TextBox
        ' The switch ends with ":" and this flag is set, so the value is meant to follow it
        ' directly.
        CI.ConcatenateTextValueToPrevText = True
        CI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CI.SyntaxPosition = localSyntaxPositioN_
        ReDim Preserve C.Item(x)
        C.Item(x) = CI

        '---------------------------------------------------------------------------
        CI = InitializeMyCommandItem()
        x += 1 'the key must be this automatic sequential number
        localSyntaxPositioN_ += 1
        CI.Index = x
        CI.DisplayName = "Domain\User"
        CI.Switch = "/u:"
        CI.AutoQuote = True
        ' Groups 5, 6 and 74 are the same numbers used for these fields in every subcommand module
        ' here.
        CI.SharedValuesGroupIndex = 5
        CI.ConcatenateTextValueToPrevText = True
        CI.InputControlType = InputControlTypeEnum.TextBox
        CI.BrowseDialogType = BrowseDialogTypeStruct.Users
        CI.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        CI.SyntaxPosition = localSyntaxPositioN_
        ReDim Preserve C.Item(x)
        C.Item(x) = CI
        '---------------------------------------------------------------------------
        CI = InitializeMyCommandItem()
        x += 1 'the key must be this automatic sequential number
        localSyntaxPositioN_ += 1
        CI.Index = x
        CI.DisplayName = "User's password"
        'we allow the password field only if the username field is set
        CI.DependencyPolicies = "/u:^1~2"
        CI.Switch = "/pw:"
        CI.SharedValuesGroupIndex = 6
        CI.IsRequired = True
        CI.ConcatenateTextValueToPrevText = True
        CI.InputControlType = InputControlTypeEnum.TextBox
        CI.IsPassword = True
        CI.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        CI.SyntaxPosition = localSyntaxPositioN_
        ReDim Preserve C.Item(x)
        C.Item(x) = CI
        '---------------------------------------------------------------------------
        CI = InitializeMyCommandItem()
        x += 1 'the key must be this automatic sequential number
        localSyntaxPositioN_ += 1
        CI.Index = x
        CI.DisplayName = "Retry failed DC binding"
        CI.Switch = "/retry"
        CI.InputControlType = InputControlTypeEnum.CheckBoX
        CI.SharedValuesGroupIndex = 74 '/retry global index in the collection
        CI.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        CI.SyntaxPosition = localSyntaxPositioN_
        ReDim Preserve C.Item(x)
        C.Item(x) = CI

        '---------------------------------------------------------------------------
        Dim CMi As New MyCommandItem
        x += 1 'the key must be this automatic sequential number
        localSyntaxPositioN_ += 1
        CMi.Index = x
        CMi.DisplayName = "Help"
        ' The IP address branch uses this same help switch.
        CMi.Switch = "/help:dnslookup"
        CMi.ExecuteOnDBLClick = True 'when dbclicked, simulate clicking the run button
        CMi.PermanentBgColor = globalHelpItemBackgroundColoR_
        CMi.IsHelpItem = True
        ' Uses the base position rather than the incremented local one.
        CMi.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve C.Item(x) : C.Item(x) = CMi
        ' The last index is 6 (items 0 to 6), so Count is 7.
        C.Count = x + 1
        Return C

    End Function
End Module
