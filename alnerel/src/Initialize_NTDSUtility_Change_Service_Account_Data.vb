''' <summary>
''' Builds a two-entry credentials argument list: a required user-name text box with a Users browse
''' dialog, then a required password text box. The entries take consecutive syntax positions
''' starting one past globalNextSyntaxPosition_ and share colour group 1. The collection is flagged
''' as a branch end, with CurrentlySelectedItemIndex at -1.
''' </summary>
Module Initialize_NTDSUtility_Change_Service_Account_Data
    Public Function InitializeNTDSUtilityChangeServiceAccountData() As MyCommandItemCollection
        InitializeNTDSUtilityChangeServiceAccountData.ExtractDataOfSelectedItemOnly = False
        InitializeNTDSUtilityChangeServiceAccountData.IsEndOfBranch = True
        InitializeNTDSUtilityChangeServiceAccountData.CurrentlySelectedItemIndex = -1
        Dim tmpMyCommandItem As MyCommandItem
        Dim i As Integer = -1
        Dim SyntaxPosition As Integer = globalNextSyntaxPosition_

        tmpMyCommandItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPosition = SyntaxPosition + 1
        tmpMyCommandItem.Index = i
        tmpMyCommandItem.DisplayName = "User name"
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        tmpMyCommandItem.IsRequired = True
        tmpMyCommandItem.AutoQuote = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeNTDSUtilityChangeServiceAccountData.Item(i)
        InitializeNTDSUtilityChangeServiceAccountData.Item(i) = tmpMyCommandItem

        tmpMyCommandItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPosition = SyntaxPosition + 1
        tmpMyCommandItem.Index = i
        tmpMyCommandItem.DisplayName = "Password"
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpMyCommandItem.IsRequired = True
        ' IsPassword is set only on this entry, and it is also the only entry here left without
        ' AutoQuote.
        tmpMyCommandItem.IsPassword = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeNTDSUtilityChangeServiceAccountData.Item(i)
        InitializeNTDSUtilityChangeServiceAccountData.Item(i) = tmpMyCommandItem

        ' With both items stored, i is 1 and Count becomes 2; Count has to be set by hand because
        ' nothing ties it to the length of Item.
        InitializeNTDSUtilityChangeServiceAccountData.Count = i + 1
    End Function
End Module
