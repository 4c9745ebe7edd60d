''' <summary>
''' Builds the option list for the Net Print Job command: an optional quoted computer name, a
''' required job number, an action combo and help. It keeps no Static cache and refills the four
''' entries on each call.
''' </summary>
Module Net_Print_Job
    Public Function InitializeNetPrintJobData() As MyCommandItemCollection
        With InitializeNetPrintJobData
            .Count = 4
            ReDim .Item(3)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Net Print Job"
            ' Positions start at 5 in this list; no entry takes position 4.
            With .Item(0)
                .Index = 0
                .DisplayName = "Computer Name"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 5
            End With
            With .Item(1)
                .Index = 1
                .DisplayName = "Job Number"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With
            ' The empty Switch leaves the switch text to the three combo choices; ReDim bound 2
            ' matches their Count of 3.
            With .Item(2)
                .Index = 2
                .DisplayName = "Action"
                .Switch = ""
                .InputControlType = InputControlTypeEnum.ComboBox
                ' Only this action combo sets ForceTextValueColorToSwitchColor in these lists.
                .ForceTextValueColorToSwitchColor = True
                .ComboBoxItems.Count = 3
                ReDim .ComboBoxItems.Item(2)
                .ComboBoxItems.Item(0).DisplayName = "Hold"
                .ComboBoxItems.Item(0).Switch = "/hold"
                .ComboBoxItems.Item(1).DisplayName = "Release"
                .ComboBoxItems.Item(1).Switch = "/release"
                .ComboBoxItems.Item(2).DisplayName = "Delete"
                .ComboBoxItems.Item(2).Switch = "/delete"
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            With .Item(3)
                .Index = 3
                .DisplayName = "Help"
                .Switch = "help"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 2
            End With
        End With ' InitializeNetPrintJobData
    End Function
End Module
