Module Initialize_RepAdmin_Delete_RepsTo_Data
    ''' <summary>
    ''' Builds the field list for the "del dest" form. Index matches the array slot, as x starts at
    ''' -1 and is raised before each item.
    ''' </summary>
    Public Function InitializeRepAdminDeleteRepsToData() As MyCommandItemCollection

        'here we initialize the data for the "del dest" subcommand of "repadmin.exe" program
        Dim C As New MyCommandItemCollection
        C.ExtractDataOfSelectedItemOnly = False
        C.IsEndOfBranch = True
        ' -1 means no item is selected yet.
        C.CurrentlySelectedItemIndex = -1

        Dim CI As New MyCommandItem
        Dim x As Integer = -1
        ' A copy, so the shared position is not moved by this module. Field positions run upward
        ' from one above it.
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

        ' ReDim Preserve adds one slot per item and keeps what is already stored.
        ReDim Preserve C.Item(x)
        C.Item(x) = CI

        '---------------------------------------------------------------------------
        CI = InitializeMyCommandItem()
        x += 1 'the key must be this automatic sequential number
        localSyntaxPositioN_ += 1
        CI.Index = x
        CI.DisplayName = "DSA"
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
        CI.DisplayName = "Reps-to DSA"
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
        CI.DisplayName = "Reps-to DSA GUID"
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
        CI.DisplayName = "Home server DNS name"
        CI.Switch = "/homeserver:"
        CI.InputControlType = InputControlTypeEnum.TextBox
        ' With this flag and a switch ending in ":", the value is meant to come right after
        ' "/homeserver:".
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
        ' Groups 5, 6 and 74 match the user, password and retry fields in the other subcommand
        ' modules. Change them together.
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
        CMi.Switch = "/help:delrepsto"
        CMi.ExecuteOnDBLClick = True 'when dbclicked, simulate clicking the run button
        CMi.PermanentBgColor = globalHelpItemBackgroundColoR_
        CMi.IsHelpItem = True
        ' The help item keeps the base position rather than the raised local one.
        CMi.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve C.Item(x) : C.Item(x) = CMi
        ' The last index is 8 (items 0 to 8), so Count is 9.
        C.Count = x + 1
        Return C

    End Function
End Module
