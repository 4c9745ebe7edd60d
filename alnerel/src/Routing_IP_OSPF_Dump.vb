''' <summary>
''' Builds the parameter list for the OSPF dump command: one output-file field using the &gt; switch
''' and a FileSave browse dialog type, plus help. The collection ends its branch and does not limit
''' extraction to the selected item.
''' </summary>
Module Routing_IP_OSPF_Dump

    Public Function InitializeNetshRoutingIPOSPFDumpData() As MyCommandItemCollection

        InitializeNetshRoutingIPOSPFDumpData.Count = 2
        ReDim InitializeNetshRoutingIPOSPFDumpData.Item(1)
        InitializeNetshRoutingIPOSPFDumpData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshRoutingIPOSPFDumpData.IsEndOfBranch = True
        InitializeNetshRoutingIPOSPFDumpData.CurrentlySelectedItemIndex = -1

        With InitializeNetshRoutingIPOSPFDumpData.Item(0)
            .Index = 0
            .DisplayName = "Output To File"
            ' Unlike most parameters in these builders, this field is not marked required.
            .Switch = ">"
            .InputControlType = InputControlTypeEnum.TextBox
            .BrowseDialogType = BrowseDialogTypeStruct.FileSave
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        With InitializeNetshRoutingIPOSPFDumpData.Item(1)
            .Index = 1
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 8
        End With

        Return InitializeNetshRoutingIPOSPFDumpData


    End Function

End Module
