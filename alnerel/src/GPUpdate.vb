''' <summary>
''' Builds and returns a new seven-row collection for a gpupdate-style command: a target choice,
''' five options and a help row. The collection is created locally, sized before it is filled, and
''' each row is stored at the array slot equal to its Index. Rows that cannot be combined name each
''' other in ExclusiveList, and SyntaxPosition runs from 3 to 9 in array order.
''' </summary>
Module GPUpdate

#Region "Public Declarations"

    Public Function InitializeGPUpdateData() As MyCommandItemCollection

        Dim gpupdateData As New MyCommandItemCollection

        With gpupdateData

            ' Count = 7 and ReDim .Item(6) must agree: the array has slots 0 to 6, and each is
            ' assigned once below.
            .Count = 7
            ReDim .Item(6)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

        End With


        'Target
        Dim targetComboBoxItem As New MyCommandItem()
        With targetComboBoxItem
            .Index = 0
            .DisplayName = "Target"
            ' The switch ends in a colon and ConcatenateTextValueToPrevText is set, so the chosen
            ' entry's switch (computer or user) is flagged to join /Target: instead of standing
            ' apart.
            .Switch = "/Target:"
            ' ReDim of Item(1) creates two slots, 0 and 1, matching Count = 2.
            ReDim .ComboBoxItems.Item(1)
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Computer"
            .ComboBoxItems.Item(0).Switch = "computer"
            .ComboBoxItems.Item(1).DisplayName = "User"
            .ComboBoxItems.Item(1).Switch = "user"
            .InputControlType = InputControlTypeEnum.ComboBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 3
        End With
        gpupdateData.Item(0) = targetComboBoxItem

        'Re-Apply All Policy Settings
        Dim forceCheckBoxItem As New MyCommandItem()
        With forceCheckBoxItem
            .Index = 1
            .DisplayName = "Re-Apply All Policy Settings"
            .Switch = "/force"
            .InputControlType = InputControlTypeEnum.CheckBox
            ' ExclusiveList entries are switches, each ended by a dash. /force and /wait: list
            ' /sync, and /sync lists both with "/force-/wait:-", so every exclusion is recorded on
            ' both sides.
            .ExclusiveList = "/sync-"
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With
        gpupdateData.Item(1) = forceCheckBoxItem

        'Wait For Policy Processing
        Dim waitTextBoxItem As New MyCommandItem()
        With waitTextBoxItem
            .Index = 2
            .DisplayName = "Wait For Policy Processing (seconds)"
            ' The number of seconds typed here is flagged to follow /wait: directly, like the
            ' Target value, and the row shares the /sync exclusion with /force.
            .Switch = "/wait:"
            .ExclusiveList = "/sync-"
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 5
        End With
        gpupdateData.Item(2) = waitTextBoxItem

        'Log off After Policy Refresh
        Dim logoffCheckBoxItem As New MyCommandItem()
        With logoffCheckBoxItem
            .Index = 3
            .DisplayName = "Log off After Policy Refresh"
            .Switch = "/logoff"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6
        End With
        gpupdateData.Item(3) = logoffCheckBoxItem

        'Reboot After Policy Refresh
        Dim rebootCheckBoxItem As New MyCommandItem()
        With rebootCheckBoxItem
            .Index = 4
            .DisplayName = "Reboot After Policy Refresh"
            .Switch = "/boot"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        gpupdateData.Item(4) = rebootCheckBoxItem

        'Synchronize Next Foreground Policy
        Dim synCheckBoxItem As New MyCommandItem()
        With synCheckBoxItem
            .Index = 5
            .DisplayName = "Synchronize Next Foreground Policy"
            .Switch = "/sync"
            .InputControlType = InputControlTypeEnum.CheckBox
            .ExclusiveList = "/force-/wait:-"
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With
        gpupdateData.Item(5) = synCheckBoxItem

        'Help
        Dim helpCheckBoxItem As New MyCommandItem()
        With helpCheckBoxItem
            .Index = 6
            .DisplayName = "Help"
            .Switch = "/?"
            ' Help sets no InputControlType. IsHelpItem and ExecuteOnDBLClick mark it as the row
            ' that runs on a double click, at the last position, 9.
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 9
        End With
        gpupdateData.Item(6) = helpCheckBoxItem

        Return gpupdateData

    End Function

#End Region

End Module
