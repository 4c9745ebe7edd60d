''' <summary>
''' Builds the item list for the bootcfg copy command in the same layout as the other bootcfg
''' command modules: shared system, user and password items in slots 0 to 2, then the copy switches,
''' then help. Slots come from a pre-incremented counter starting at -1. Syntax positions come from
''' a counter starting at 7, so /D sits at slot 3 with position 8, /ID at slot 4 with 9 and Help at
''' slot 5 with 10. The 26-slot array is trimmed to the 6 items written before it is returned.
''' </summary>
Module BOOTCFG_Copy
    Public Function InitializeBOOTCFGCopyData() As MyCommandItemCollection
        Dim bootcfgCopySwitches As New MyCommandItemCollection, itm As New MyCommandItem

        With bootcfgCopySwitches
            ReDim .Item(25)
            .ExtractDataOfSelectedItemOnly = False
            .CurrentlySelectedItemIndex = -1
            .IsEndOfBranch = True
        End With

        Dim localItemIndex As Integer = -1

        '"SharedItems" is an array of predefined Command Items. The data they
        '... contain is shared among all the calls to these commands.
        'Index 0 is reserved for the first item of the shared Command Items
        'Command Help Item bc/copy...
        localItemIndex += 1
        bootcfgCopySwitches.Item(localItemIndex) = _Bootcfg_System_Shared_Switch.InitializeBootcfgSystemSharedSwitchData
        localItemIndex += 1
        bootcfgCopySwitches.Item(localItemIndex) = _Bootcfg_User_Shared_Switch.InitializeBootcfgUserSharedSwitchData
        localItemIndex += 1
        bootcfgCopySwitches.Item(localItemIndex) = _Bootcfg_Password_Shared_Switch.InitializeBootcfgPasswordSharedSwitchData

        ' Set to 7, the syntax position of the shared password item, so the copy switches follow
        ' the shared ones without a gap.
        Dim myCommandItemsSyntaxPosition As Integer = 7
        'Command Help Item bc/copy...
        itm = InitializeMyCommandItem()
        localItemIndex += 1 : myCommandItemsSyntaxPosition += 1
        With itm
            .Index = localItemIndex
            .DisplayName = "Description"
            .Switch = "/D"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = myCommandItemsSyntaxPosition
        End With
        bootcfgCopySwitches.Item(localItemIndex) = itm
        'Command switch item bc/copy...
        itm = InitializeMyCommandItem()
        localItemIndex += 1 : myCommandItemsSyntaxPosition += 1
        With itm
            .Index = localItemIndex
            .DisplayName = "Boot ID"
            .Switch = "/ID"
            ' Only the Boot ID is required; the description text box may be left empty.
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = myCommandItemsSyntaxPosition
        End With
        bootcfgCopySwitches.Item(localItemIndex) = itm

        Dim bootcfgCopyHelp As New MyCommandItem
        myCommandItemsSyntaxPosition += 1
        With bootcfgCopyHelp
            localItemIndex += 1
            .Index = localItemIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = myCommandItemsSyntaxPosition
        End With
        ' Help goes last so it takes the final slot, which the trim below uses as the new upper
        ' bound.
        bootcfgCopySwitches.Item(localItemIndex) = bootcfgCopyHelp

        'Remove all the uninitialized array elements
        ReDim Preserve bootcfgCopySwitches.Item(localItemIndex)
        ' The last slot is 5, so Count is 6.
        bootcfgCopySwitches.Count = localItemIndex + 1
        Return bootcfgCopySwitches
    End Function
End Module
