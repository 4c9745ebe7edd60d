Module Initialize_RepAdmin_Delete_RepsFrom_Data
    ''' <summary>
    ''' Builds the field list for the "del src" form. Each item's Index equals its array slot
    ''' because x starts at -1 and is raised before every item. Count is set only once, at the end.
    ''' </summary>
    Public Function InitializeRepAdminDeleteRepsFromData() As MyCommandItemCollection

        'here we initialize the data for the  "del src" subcommand of "repadmin.exe" program
        Dim C As New MyCommandItemCollection
        C.ExtractDataOfSelectedItemOnly = False
        C.IsEndOfBranch = True
        ' -1 means nothing is selected yet, since item indexes start at 0.
        C.CurrentlySelectedItemIndex = -1

        Dim CI As New MyCommandItem
        Dim x As Integer = -1
        ' Works on a copy, so globalNextSyntaxPosition_ stays unchanged for other modules. Positions
        ' here count up from one above it, in listing order.
        Dim localSyntaxPositioN_ As Integer = globalNextSyntaxPosition_

        'now list the commandItem
        '---------------------------------------------------------------------------
        localSyntaxPositioN_ += 1
        CI = InitializeMyCommandItem()
        x += 1 'the key must be this automatic sequential number
        CI.Index = x
        CI.DisplayName = "Naming context"
        CI.AutoQuote = True
        CI.IsRequired = True
        CI.InputControlType = InputControlTypeEnum.TextBox
        CI.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        CI.SyntaxPosition = localSyntaxPositioN_

        ' The array grows by one slot per item, and ReDim Preserve keeps the items already stored
        ' in it.
        ReDim Preserve C.Item(x)
        C.Item(x) = CI

        '---------------------------------------------------------------------------
        CI = InitializeMyCommandItem()
        x += 1 'the key must be this automatic sequential number
        localSyntaxPositioN_ += 1
        CI.Index = x
        CI.DisplayName = "Destination DSA"
        CI.AutoQuote = True
        CI.IsRequired = True
        CI.InputControlType = InputControlTypeEnum.TextBox
        CI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CI.SyntaxPosition = localSyntaxPositioN_
        ReDim Preserve C.Item(x)
        C.Item(x) = CI
        '---------------------------------------------------------------------------
        CI = InitializeMyCommandItem()
        x += 1 'the key must be this automatic sequential number
        localSyntaxPositioN_ += 1
        CI.Index = x
        CI.DisplayName = "Source DSA address"
        CI.AutoQuote = True
        CI.InputControlType = InputControlTypeEnum.TextBox
        CI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CI.SyntaxPosition = localSyntaxPositioN_
        ReDim Preserve C.Item(x)
        C.Item(x) = CI
        '---------------------------------------------------------------------------
        CI = InitializeMyCommandItem()
        x += 1 'the key must be this automatic sequential number
        localSyntaxPositioN_ += 1
        CI.Index = x
        CI.DisplayName = "Local only"
        CI.Switch = "/localonly"
        CI.InputControlType = InputControlTypeEnum.CheckBoX
        CI.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        CI.SyntaxPosition = localSyntaxPositioN_
        ReDim Preserve C.Item(x)
        C.Item(x) = CI
        '---------------------------------------------------------------------------
        CI = InitializeMyCommandItem()
        x += 1 'the key must be this automatic sequential number
        localSyntaxPositioN_ += 1
        CI.Index = x
        CI.DisplayName = "No source"
        CI.Switch = "/nosource"
        CI.InputControlType = InputControlTypeEnum.CheckBoX
        CI.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        ReDim Preserve C.Item(x)
        CI.SyntaxPosition = localSyntaxPositioN_
        C.Item(x) = CI
        '---------------------------------------------------------------------------
        CI = InitializeMyCommandItem()
        x += 1 'the key must be this automatic sequential number
        localSyntaxPositioN_ += 1
        CI.Index = x
        CI.DisplayName = "asynchronous"
        CI.Switch = "/async"
        CI.InputControlType = InputControlTypeEnum.CheckBoX
        CI.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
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
        ' The switch ends with a colon and this flag is set, so the value is meant to follow
        ' "/homeserver:" directly.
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
        ' The user, password and retry fields use groups 5, 6 and 74 in every subcommand module
        ' here. Keep them matching when a module gets one of these fields.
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
        CMi.Switch = "/help:delete"
        CMi.ExecuteOnDBLClick = True 'when dbclicked, simulate clicking the run button
        CMi.PermanentBgColor = globalHelpItemBackgroundColoR_
        CMi.IsHelpItem = True
        ' Unlike every other item here, the help item takes the base position rather than the
        ' incremented local one.
        CMi.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve C.Item(x) : C.Item(x) = CMi
        ' The last index is 10 (eleven items, 0 to 10), so Count is 11.
        C.Count = x + 1
        Return C

    End Function
End Module
