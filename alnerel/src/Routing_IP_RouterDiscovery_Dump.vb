''' <summary>
''' Builds the parameter list for RouterDiscovery dump. It has an output-file field that is not
''' marked required, with a file-save browse dialog type, and a Help entry. It is returned to the
''' RouterDiscovery level as Dump's sub-level.
''' </summary>
Module Routing_IP_RouterDiscovery_Dump

    Function InitializeNetshRoutingIPRouterDiscoveryDumpData() As MyCommandItemCollection
        Dim NetshRoutingIPRouterDiscoveryDump As MyCommandItemCollection


        NetshRoutingIPRouterDiscoveryDump.Count = 2
        ' Count = 2 gives an upper bound of 1 and two slots.
        ReDim NetshRoutingIPRouterDiscoveryDump.Item(NetshRoutingIPRouterDiscoveryDump.Count - 1)
        NetshRoutingIPRouterDiscoveryDump.ExtractDataOfSelectedItemOnly = False
        NetshRoutingIPRouterDiscoveryDump.IsEndOfBranch = True

        ' -1 means neither field starts selected.
        NetshRoutingIPRouterDiscoveryDump.CurrentlySelectedItemIndex = -1

        Dim OutputFileName As New MyCommandItem
        With OutputFileName
            .Index = 0
            .DisplayName = "Output To File"
            ' The switch is the ">" character, and the path comes from a text box or a FileSave
            ' browse dialog type, with AutoQuote applied.
            .Switch = ">"
            .InputControlType = InputControlTypeEnum.TextBox
            .BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileSave
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Unlike the name fields in the other lists, this field does not set
            ' ConcatenateTextValueToPrevText.
            .SyntaxPosition = 7
        End With
        NetshRoutingIPRouterDiscoveryDump.Item(0) = OutputFileName

        Dim Help As New MyCommandItem
        With Help
            .Index = 1
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Help comes at 8, one past the output field's 7.
            .SyntaxPosition = 8
        End With
        NetshRoutingIPRouterDiscoveryDump.Item(1) = Help

        InitializeNetshRoutingIPRouterDiscoveryDumpData = NetshRoutingIPRouterDiscoveryDump

    End Function

End Module
