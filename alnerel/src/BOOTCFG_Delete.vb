Module BOOTCFG_Delete
    Public Function InitializeBOOTCFGDeleteData() As MyCommandItemCollection
        Dim bootcfgDeleteSwitches As New MyCommandItemCollection, itm As New MyCommandItem

        With bootcfgDeleteSwitches
            ' 26 slots, though only 5 are used. The trim below drops the unfilled rest.
            ReDim .Item(25)
            .ExtractDataOfSelectedItemOnly = False
            .CurrentlySelectedItemIndex = -1
            .IsEndOfBranch = True
        End With

        ' Starts at -1 so increment-then-assign fills from slot 0 and keeps Index equal to the
        ' slot.
        Dim localItemIndex As Integer = -1

        '"SharedItems" is an array of predefined Command Items. The data they
        '... contain is shared among all the calls to these commands.
        'Index 0 is reserved for the first item of the shared Command Items
        'Command Help Item bc/delete...
        localItemIndex += 1
        ' The shared switches keep slots 0 to 2, matching the Index values set in their functions.
        bootcfgDeleteSwitches.Item(localItemIndex) = _Bootcfg_System_Shared_Switch.InitializeBootcfgSystemSharedSwitchData
        localItemIndex += 1
        bootcfgDeleteSwitches.Item(localItemIndex) = _Bootcfg_User_Shared_Switch.InitializeBootcfgUserSharedSwitchData
        localItemIndex += 1
        bootcfgDeleteSwitches.Item(localItemIndex) = _Bootcfg_Password_Shared_Switch.InitializeBootcfgPasswordSharedSwitchData

        ' Bumped before use, so Boot ID is at 8 and Help at 9.
        Dim myCommandItemsSyntaxPosition As Integer = 7
        'Command switch item bc/delete...
        itm = InitializeMyCommandItem()
        localItemIndex += 1 : myCommandItemsSyntaxPosition += 1
        With itm
            .Index = localItemIndex
            .DisplayName = "Boot ID"
            .Switch = "/ID"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = myCommandItemsSyntaxPosition
        End With
        bootcfgDeleteSwitches.Item(localItemIndex) = itm

        Dim bootcfgDeleteHelp As New MyCommandItem
        myCommandItemsSyntaxPosition += 1
        With bootcfgDeleteHelp
            localItemIndex += 1
            .Index = localItemIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = myCommandItemsSyntaxPosition
        End With
        bootcfgDeleteSwitches.Item(localItemIndex) = bootcfgDeleteHelp

        'Remove all the uninitialized array elements
        ReDim Preserve bootcfgDeleteSwitches.Item(localItemIndex)
        ' Last index 4, so Count is 5: three shared, Boot ID, help.
        bootcfgDeleteSwitches.Count = localItemIndex + 1
        Return bootcfgDeleteSwitches
    End Function
End Module
