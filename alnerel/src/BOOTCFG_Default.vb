Module BOOTCFG_Default
    Public Function InitializeBOOTCFGDefaultData() As MyCommandItemCollection
        Dim bootcfgDefaultSwitches As New MyCommandItemCollection, itm As New MyCommandItem

        With bootcfgDefaultSwitches
            ' 26 slots for a list that ends up with 5. The trim below removes the rest.
            ReDim .Item(25)
            .ExtractDataOfSelectedItemOnly = False
            .CurrentlySelectedItemIndex = -1
            .IsEndOfBranch = True
        End With

        ' Starts at -1 so the first increment lands on slot 0 and Index stays equal to the slot.
        Dim localItemIndex As Integer = -1

        '"SharedItems" is an array of predefined Command Items. The data they
        '... contain is shared among all the calls to these commands.
        'Index 0 is reserved for the first item of the shared Command Items
        'Command Help Item bc/default...
        localItemIndex += 1
        ' Shared switches must stay in slots 0 to 2 to match their fixed Index values.
        bootcfgDefaultSwitches.Item(localItemIndex) = _Bootcfg_System_Shared_Switch.InitializeBootcfgSystemSharedSwitchData
        localItemIndex += 1
        bootcfgDefaultSwitches.Item(localItemIndex) = _Bootcfg_User_Shared_Switch.InitializeBootcfgUserSharedSwitchData
        localItemIndex += 1
        bootcfgDefaultSwitches.Item(localItemIndex) = _Bootcfg_Password_Shared_Switch.InitializeBootcfgPasswordSharedSwitchData

        ' Bumped before use: Boot ID gets 8 and Help 9.
        Dim myCommandItemsSyntaxPosition As Integer = 7
        'Command switch item bc/default...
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
        bootcfgDefaultSwitches.Item(localItemIndex) = itm

        Dim bootcfgDefaultHelp As New MyCommandItem
        myCommandItemsSyntaxPosition += 1
        With bootcfgDefaultHelp
            localItemIndex += 1
            .Index = localItemIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = myCommandItemsSyntaxPosition
        End With
        bootcfgDefaultSwitches.Item(localItemIndex) = bootcfgDefaultHelp

        'Remove all the uninitialized array elements
        ReDim Preserve bootcfgDefaultSwitches.Item(localItemIndex)
        ' Last index 4, so Count is 5: three shared, Boot ID, help.
        bootcfgDefaultSwitches.Count = localItemIndex + 1
        Return bootcfgDefaultSwitches
    End Function
End Module
