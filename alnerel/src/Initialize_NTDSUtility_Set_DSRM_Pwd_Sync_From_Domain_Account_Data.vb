''' <summary>
''' Builds a one-field parameter list asking for an account, as a required text box with a user
''' browse dialog. Its syntax position is one past globalNextSyntaxPosition_, which is read but not
''' written. The field is appended through ReDim Preserve, and Count comes from the last index used.
''' </summary>
Friend Module Initialize_NTDSUtility_Set_DSRM_Pwd_Sync_From_Domain_Account_Data

    Friend Function InitializeNTDSUtilitySetDSRMPwdSyncFromDomainAccountData() As MyCommandItemCollection

        Dim MyReturnedCommandCollection As New MyCommandItemCollection

        MyReturnedCommandCollection.ExtractDataOfSelectedItemOnly = False
        MyReturnedCommandCollection.IsEndOfBranch = True
        MyReturnedCommandCollection.CurrentlySelectedItemIndex = -1
        Dim NewCommand As New MyCommandItem


        Dim itemIndex As Integer = -1
        Dim itemSyntaxPosition As Integer = globalNextSyntaxPosition_


        ' account
        NewCommand = Functions.InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        ' Starting from the counter and incrementing first gives the account field position g + 1
        ' when the counter is g; the index goes from -1 to 0.
        itemSyntaxPosition = itemSyntaxPosition + 1

        NewCommand.Index = itemIndex
        NewCommand.DisplayName = "Account"
        NewCommand.InputControlType = InputControlTypeEnum.TextBox
        NewCommand.BrowseDialogType = BrowseDialogTypeStruct.Users
        NewCommand.IsRequired = True
        NewCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        NewCommand.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve MyReturnedCommandCollection.Item(itemIndex)
        MyReturnedCommandCollection.Item(itemIndex) = NewCommand
        NewCommand = Functions.InitializeMyCommandItem()

        ' A single field leaves itemIndex at 0, so Count is 1.
        MyReturnedCommandCollection.Count = itemIndex + 1


        Return MyReturnedCommandCollection

    End Function

End Module
