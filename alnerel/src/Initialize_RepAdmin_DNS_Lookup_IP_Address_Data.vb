Module Initialize_RepAdmin_DNS_Lookup_IP_Address_Data
    ''' <summary>
    ''' Field list for the IP address branch of "/dnslookup". InitializeRepAdminDNSLookupData calls
    ''' it while globalNextSyntaxPosition_ is raised by one.
    ''' </summary>
    Public Function InitializeRepAdminDNSLookupIPAddressData() As MyCommandItemCollection
        'here we initialize the data for the  "/dnslookup" subcommand of "repadmin.exe" program
        Dim C As New MyCommandItemCollection
        C.ExtractDataOfSelectedItemOnly = False
        C.IsEndOfBranch = True
        C.CurrentlySelectedItemIndex = -1

        Dim CI As New MyCommandItem
        Dim x As Integer = -1
        ' This copy picks up the raised global, so the first field here sits at base + 2. The
        ' global is not changed.
        Dim localSyntaxPositioN_ As Integer = globalNextSyntaxPosition_

        'now list the commandItem
        '---------------------------------------------------------------------------
        localSyntaxPositioN_ += 1
        CI = InitializeMyCommandItem()
        x += 1 'the key must be this automatic sequential number
        CI.Index = x
        CI.DisplayName = "IP address"
        CI.AutoQuote = True
        CI.IsRequired = True
        CI.InputControlType = InputControlTypeEnum.TextBox
        CI.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        CI.SyntaxPosition = localSyntaxPositioN_

        ' ReDim Preserve adds a slot and keeps the items already stored.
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
        ' With a switch ending in ":" and this flag set, the value is meant to be attached
        ' directly after "/homeserver:".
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
        ' Groups 5, 6 and 74 match the same fields in the other subcommand modules. Keep them in
        ' step.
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
        CMi.Switch = "/help:dnslookup"
        CMi.ExecuteOnDBLClick = True 'when dbclicked, simulate clicking the run button
        CMi.PermanentBgColor = globalHelpItemBackgroundColoR_
        CMi.IsHelpItem = True
        ' Takes the base position, not the local one.
        CMi.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve C.Item(x) : C.Item(x) = CMi
        ' The last index is 5 (items 0 to 5), so Count is 6.
        C.Count = x + 1
        Return C

    End Function
End Module
