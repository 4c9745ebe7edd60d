''' <summary>
''' Builds the leaf collection for the loglevel keyword: one required drop-down offering four
''' levels, followed by a Help entry. The set menu builder hangs it under its Logging level entry.
''' Because it is marked as an end of branch, it opens no further collections.
''' </summary>
Module Routing_IP_Set_LogLevel

    Public Function InitializeNetshRoutingIPSetLogLevelData() As MyCommandItemCollection

        With InitializeNetshRoutingIPSetLogLevelData

            .Count = 2
            .Item = New MyCommandItem(1) {}
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP OSPF Set Global"

        End With
        With InitializeNetshRoutingIPSetLogLevelData.Item(0)

            .Index = 0
            .DisplayName = "Logging level"
            .Switch = "loglevel="
            .InputControlType = InputControlTypeEnum.ComboBox
            .IsRequired = True
            ' Count 4 and the array bound 3 (slots 0..3) must stay in step. Each choice pairs a
            ' shown label with a lowercase keyword in Switch.
            .ComboBoxItems.Count = 4
            .ComboBoxItems.Item = New MyComboBoxItemStruct(3) {}
            .ComboBoxItems.Item(0).DisplayName = "None"
            .ComboBoxItems.Item(0).Switch = "none"
            .ComboBoxItems.Item(1).DisplayName = "Error"
            .ComboBoxItems.Item(1).Switch = "error"
            .ComboBoxItems.Item(2).DisplayName = "Warn"
            .ComboBoxItems.Item(2).Switch = "warn"
            .ComboBoxItems.Item(3).DisplayName = "Info"
            .ComboBoxItems.Item(3).Switch = "info"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Position 6 follows the 5 given to the Logging level entry one level up; Help takes
            ' 7.
            .SyntaxPosition = 6

        End With
        With InitializeNetshRoutingIPSetLogLevelData.Item(1)

            .Index = 1
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 7

        End With
    End Function

End Module
