' Builds two-field parameter lists that ask for an application directory partition DN and a domain
' controller DNS name, each as a new MyCommandItemCollection of required text boxes. Both
' functions make slots 0 and 1 with ReDim Item(1), which matches Count = 2. Both put the DN at the
' fixed position 3 and the DC name at position 4, without reading globalNextSyntaxPosition_.
#Region "subcommands"

Friend Module NTDSUtility_DomainMgmt_AddNCReplica

    ''' <summary>
    ''' The partition management menu calls this for its Add NC replica entry. It reads no shared
    ''' state, so every call returns the same layout.
    ''' </summary>
    Friend Function InitializeNTDSUtilityDomainMgmtAddNCReplicaData() As MyCommandItemCollection

        Dim MyReturnedCommandCollection As New MyCommandItemCollection

        MyReturnedCommandCollection.Count = 2
        ReDim MyReturnedCommandCollection.Item(1)

        MyReturnedCommandCollection.ExtractDataOfSelectedItemOnly = False
        MyReturnedCommandCollection.IsEndOfBranch = True
        MyReturnedCommandCollection.CurrentlySelectedItemIndex = -1
        Dim MyCommand As New MyCommandItem

        MyCommand.Index = 0

        MyCommand.DisplayName = "Application directory partition DN"

        MyCommand.InputControlType = InputControlTypeEnum.TextBox  ' for textbox
        MyCommand.IsRequired = True
        MyCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' The DN takes position 3 and the DC name takes position 4, which follows their Index
        ' order of 0 and 1.
        MyCommand.SyntaxPosition = 3

        MyReturnedCommandCollection.Item(0) = MyCommand
        Dim NewCommand As New MyCommandItem
        NewCommand.Index = 1
        NewCommand.DisplayName = "DC full DNS name"
        NewCommand.InputControlType = InputControlTypeEnum.TextBox ' for textbox
        NewCommand.IsRequired = True
        NewCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        NewCommand.SyntaxPosition = 4

        MyReturnedCommandCollection.Item(1) = NewCommand

        Return MyReturnedCommandCollection

    End Function

End Module


Friend Module NTDSUtility_DomainMgmt_CreateNC

    ''' <summary>
    ''' Has the same layout as the function above, with only the labels worded differently. Because
    ''' it is a separate function, editing one list leaves the other unchanged.
    ''' </summary>
    Friend Function InitializeNTDSUtilityDomainMgmtCreateNCData() As MyCommandItemCollection

        Dim MyReturnedCommandCollection As New MyCommandItemCollection

        MyReturnedCommandCollection.Count = 2
        ReDim MyReturnedCommandCollection.Item(1)

        MyReturnedCommandCollection.ExtractDataOfSelectedItemOnly = False
        MyReturnedCommandCollection.IsEndOfBranch = True
        MyReturnedCommandCollection.CurrentlySelectedItemIndex = -1
        Dim MyCommand As New MyCommandItem

        MyCommand.Index = 0

        MyCommand.DisplayName = "Application Directory Partition DN"

        MyCommand.InputControlType = InputControlTypeEnum.TextBox  ' for textbox
        MyCommand.IsRequired = True
        MyCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' The positions are fixed here as well, so a menu that raises globalNextSyntaxPosition_
        ' before calling this does not shift them.
        MyCommand.SyntaxPosition = 3

        MyReturnedCommandCollection.Item(0) = MyCommand
        Dim NewCommand As New MyCommandItem
        NewCommand.Index = 1
        NewCommand.DisplayName = "DC DNS Name"
        NewCommand.InputControlType = InputControlTypeEnum.TextBox ' for textbox
        NewCommand.IsRequired = True
        NewCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        NewCommand.SyntaxPosition = 4

        MyReturnedCommandCollection.Item(1) = NewCommand

        Return MyReturnedCommandCollection

    End Function

End Module


#End Region
