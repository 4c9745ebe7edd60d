''' <summary>
''' Builds the option list for a device-install command: a shared reboot switch, required text
''' inputs for an INF file and a hardware ID, and a help item. Each item is appended by growing Item
''' with ReDim Preserve and stamping it with the running Index, so slot and Index match.
''' </summary>
Module DeviceConsole_Install
    Public Function InitializeDeviceConsoleInstallData() As MyCommandItemCollection
        Dim DeviceConsoleInstallData As New MyCommandItemCollection
        With DeviceConsoleInstallData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 marks that no item is selected yet.
            .CurrentlySelectedItemIndex = -1

            Dim itmGroup As New MyCommandItem
            ' Starting at -1 makes the first increment land on slot 0.
            Dim Index As Integer = -1
            ' Starting at 4 gives the INF file position 5 and the hardware ID position 6.
            Dim syntaxPos As Integer = 4

            Index = Index + 1
            ReDim Preserve .Item(Index)
            .Item(Index) = InitializeDevconRebootSharedSwitchData()
            ' The shared item's Index is overwritten with its slot here, 0.
            .Item(Index).Index = Index

            itmGroup = Functions.InitializeMyCommandItem
            Index = Index + 1
            syntaxPos = syntaxPos + 1
            With itmGroup
                .Index = Index
                .DisplayName = "INF File"
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
                ' Limits the file-open browse dialog to .inf files.
                .FileFilterString = "INF files(*.inf)|*.inf"
                .IsRequired = True
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPos
            End With
            ReDim Preserve .Item(Index)
            .Item(Index) = itmGroup

            itmGroup = Functions.InitializeMyCommandItem
            Index = Index + 1
            syntaxPos = syntaxPos + 1
            With itmGroup
                .Index = Index
                .DisplayName = "Hardware ID"
                .IsRequired = True
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPos
            End With
            ReDim Preserve .Item(Index)
            .Item(Index) = itmGroup

            Dim cmditm As New MyCommandItem
            Index = Index + 1
            syntaxPos = syntaxPos + 1
            With cmditm
                .Index = Index
                .DisplayName = "Help"
                .Switch = "help"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help takes the fixed position 2, not the running counter.
                .SyntaxPosition = 2
            End With
            ReDim Preserve .Item(Index)
            .Item(Index) = cmditm

            ' After four appends Index is 3, so Count becomes 4.
            .Count = Index + 1
        End With
        Return DeviceConsoleInstallData
    End Function
End Module
