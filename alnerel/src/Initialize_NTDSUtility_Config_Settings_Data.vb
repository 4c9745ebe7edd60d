' Builds the parameter lists for the connection commands and for the Set command. Each one is a
' new MyCommandItemCollection of required text-box fields. Every function sizes the item array and
' Count to match, marks the collection as end of branch with no item selected, and then fills the
' fields in Index order. The SyntaxPosition values are fixed numbers rather than being derived
' from globalNextSyntaxPosition_, so they stay the same however deep the caller has raised that
' counter.
#Region "Connections data"

Friend Module NTDSUtility_ConfigSettings_Connections_ConnToDomain

    ''' <summary>
    ''' Returns a one-field list that asks for a DNS domain name at the fixed syntax position 4.
    ''' </summary>
    Friend Function InitializeNTDSUtilityConfigSettingsConnectionsConnToDomainData() As MyCommandItemCollection

        Dim MyReturnedCommandCollection As New MyCommandItemCollection

        ' Count must agree with the array size. ReDim with upper bound 0 makes exactly one slot,
        ' so Count is 1.
        MyReturnedCommandCollection.Count = 1
        ReDim MyReturnedCommandCollection.Item(0)

        ' This list sets False, whereas the menu collections in these files set True.
        MyReturnedCommandCollection.ExtractDataOfSelectedItemOnly = False
        MyReturnedCommandCollection.IsEndOfBranch = True
        ' -1 matches no item, because item indices start at 0.
        MyReturnedCommandCollection.CurrentlySelectedItemIndex = -1
        Dim MyCommand As New MyCommandItem

        MyCommand.Index = 0

        MyCommand.DisplayName = "DNS domain name"

        MyCommand.InputControlType = InputControlTypeEnum.TextBox  ' for textbox
        MyCommand.IsRequired = True
        MyCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' The position is fixed at 4, so raising or lowering globalNextSyntaxPosition_ in the
        ' caller does not move it.
        MyCommand.SyntaxPosition = 4

        MyReturnedCommandCollection.Item(0) = MyCommand
        Return MyReturnedCommandCollection

    End Function

End Module


Friend Module NTDSUtility_ConfigSettings_Connections_ConnToServer

    ''' <summary>
    ''' Has the same shape as the domain variant: one required text box at position 4, here for a
    ''' server DNS name or IP address.
    ''' </summary>
    Friend Function InitializeNTDSUtilityConfigSettingsConnectionsConnToServerData() As MyCommandItemCollection

        Dim MyReturnedCommandCollection As New MyCommandItemCollection

        MyReturnedCommandCollection.Count = 1
        ReDim MyReturnedCommandCollection.Item(0)

        MyReturnedCommandCollection.ExtractDataOfSelectedItemOnly = False
        MyReturnedCommandCollection.IsEndOfBranch = True
        MyReturnedCommandCollection.CurrentlySelectedItemIndex = -1
        Dim MyCommand As New MyCommandItem

        MyCommand.Index = 0

        MyCommand.DisplayName = "Server DNS Name/IP Address"

        MyCommand.InputControlType = InputControlTypeEnum.TextBox  ' for textbox
        MyCommand.IsRequired = True
        MyCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommand.SyntaxPosition = 4

        MyReturnedCommandCollection.Item(0) = MyCommand
        Return MyReturnedCommandCollection

    End Function

End Module


Friend Module NTDSUtility_ConfigSettings_Connections_SetCreds

    ''' <summary>
    ''' Returns three required fields in the order Domain, User, Password, at positions 3, 4 and 5.
    ''' Index 0 to 2 and SyntaxPosition rise together, so reordering the fields means changing both.
    ''' </summary>
    Friend Function InitializeNTDSUtilityConfigSettingsConnectionsSetCredsData() As MyCommandItemCollection

        Dim MyReturnedCommandCollection As New MyCommandItemCollection

        ' ReDim with upper bound 2 gives slots 0, 1 and 2, which are the three items Count
        ' reports.
        MyReturnedCommandCollection.Count = 3
        ReDim MyReturnedCommandCollection.Item(2)

        MyReturnedCommandCollection.ExtractDataOfSelectedItemOnly = False
        MyReturnedCommandCollection.IsEndOfBranch = True
        MyReturnedCommandCollection.CurrentlySelectedItemIndex = -1
        Dim MyCommand As New MyCommandItem

        MyCommand.Index = 0

        MyCommand.DisplayName = "Domain"

        MyCommand.InputControlType = InputControlTypeEnum.TextBox  ' for textbox
        MyCommand.IsRequired = True
        MyCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommand.SyntaxPosition = 3

        MyReturnedCommandCollection.Item(0) = MyCommand
        Dim NewCommand As New MyCommandItem
        NewCommand.Index = 1
        NewCommand.DisplayName = "User"
        ' Of the three fields, only User gets the user browse dialog; Domain and Password are
        ' typed in.
        NewCommand.BrowseDialogType = BrowseDialogTypeStruct.Users
        NewCommand.InputControlType = InputControlTypeEnum.TextBox ' for textbox
        NewCommand.IsRequired = True
        NewCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        NewCommand.SyntaxPosition = 4

        MyReturnedCommandCollection.Item(1) = NewCommand

        Dim pwd As New MyCommandItem
        pwd.Index = 2
        pwd.DisplayName = "Password"
        ' The Password field is still a plain TextBox control type; only IsPassword marks it as a
        ' password.
        pwd.IsPassword = True
        pwd.InputControlType = InputControlTypeEnum.TextBox ' for textbox
        pwd.IsRequired = True
        pwd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        pwd.SyntaxPosition = 5

        ' Each slot is filled from its own New item, so changing one field's settings does not
        ' touch the others.
        MyReturnedCommandCollection.Item(2) = pwd

        Return MyReturnedCommandCollection

    End Function

End Module

#End Region

Friend Module NTDSUtility_ConfigSettings_Set

    ''' <summary>
    ''' Returns two required fields: the setting name at position 3 and its value at position 4.
    ''' </summary>
    Friend Function InitializeNTDSUtilityConfigSettingsSetData() As MyCommandItemCollection

        Dim MyReturnedCommandCollection As New MyCommandItemCollection

        MyReturnedCommandCollection.Count = 2
        ReDim MyReturnedCommandCollection.Item(1)

        MyReturnedCommandCollection.ExtractDataOfSelectedItemOnly = False
        MyReturnedCommandCollection.IsEndOfBranch = True
        MyReturnedCommandCollection.CurrentlySelectedItemIndex = -1
        Dim MyCommand As New MyCommandItem

        MyCommand.Index = 0

        MyCommand.DisplayName = "Configurable Setting"

        MyCommand.InputControlType = InputControlTypeEnum.TextBox  ' for textbox
        MyCommand.IsRequired = True
        MyCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommand.SyntaxPosition = 3

        MyReturnedCommandCollection.Item(0) = MyCommand
        Dim NewCommand As New MyCommandItem
        NewCommand.Index = 1
        NewCommand.DisplayName = "Value"
        ' Only the value field carries a Switch, the word "to"; the setting name before it has
        ' none.
        NewCommand.Switch = "to"
        NewCommand.InputControlType = InputControlTypeEnum.TextBox ' for textbox
        NewCommand.IsRequired = True
        NewCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        NewCommand.SyntaxPosition = 4

        MyReturnedCommandCollection.Item(1) = NewCommand

        Return MyReturnedCommandCollection

    End Function

End Module
