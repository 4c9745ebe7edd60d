''' <summary>
''' Builds the option list for the Net Config command: a combo choosing between two services, a free
''' text entry for configuration values, and a help entry. No Static cache is kept here, so each
''' call runs the whole With block and returns a newly filled collection.
''' </summary>
Module Net_Config
    Public Function InitializeNetConfigData() As MyCommandItemCollection
        With InitializeNetConfigData
            .Count = 3
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Net Config"
            With .Item(0)
                .Index = 0
                .DisplayName = "Service"
                .InputControlType = InputControlTypeEnum.ComboBox
                .ComboBoxItems.Count = 2
                ' The upper bound 1 gives the two choices that Count reports; their switch text
                ' has no leading slash.
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Item(0).DisplayName = "Server"
                .ComboBoxItems.Item(0).Switch = "server"
                .ComboBoxItems.Item(1).DisplayName = "Workstation"
                .ComboBoxItems.Item(1).Switch = "workstation"
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
            ' Unlike most text entries in these lists, this one sets neither AutoQuote nor a
            ' switch.
            With .Item(1)
                .Index = 1
                .DisplayName = "Configuration(s)"
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 5
            End With
            With .Item(2)
                .Index = 2
                .DisplayName = "Help"
                .Switch = "help"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 2
            End With
        End With ' InitializeNetConfigData
    End Function
End Module
