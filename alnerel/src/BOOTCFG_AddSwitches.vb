''' <summary>
''' Builds the item list for the bootcfg add command. The list starts with the three shared
''' connection items (system, user and password) in slots 0 to 2, then the add-specific switches,
''' then a help item. Each item gets its array slot as Index and a SyntaxPosition that orders it in
''' the command syntax. The shared items bring their own positions 5 to 7, so the local counter
''' starts at 7 and the add switches run from 8 upward. The 26-slot array is filled in order and
''' then trimmed, so Count equals the 9 items written.
''' </summary>
Module BOOTCFG_AddSwitches
    Public Function InitializeBOOTCFGAddSwitchesData() As MyCommandItemCollection
        Dim bootcfgAddSwitches As New MyCommandItemCollection, itm As New MyCommandItem

        With bootcfgAddSwitches
            ' Slots 0 to 25 are the capacity while filling; writing a 27th item would raise an
            ' index-out-of-range error, and the unused tail is cut off before the list is
            ' returned.
            ReDim .Item(25)
            .ExtractDataOfSelectedItemOnly = False
            .CurrentlySelectedItemIndex = -1
            .IsEndOfBranch = True
        End With

        ' Starts at -1 because every write is preceded by an increment, so the first item lands in
        ' slot 0 and the counter always holds the last filled slot.
        Dim localItemIndex As Integer = -1

        '"SharedItems" is an array of predefined Command Items. The data they
        '... contain is shared among all the calls to these commands.
        'Index 0 is reserved for the first item of the shared Command Items
        'Command Help Item bc/add...
        localItemIndex += 1
        ' The three shared items must be added in this order: their initializers set Index to 0, 1
        ' and 2, which matches their slots only when System, User and Password fill slots 0, 1 and
        ' 2.
        bootcfgAddSwitches.Item(localItemIndex) = _Bootcfg_System_Shared_Switch.InitializeBootcfgSystemSharedSwitchData
        localItemIndex += 1
        bootcfgAddSwitches.Item(localItemIndex) = _Bootcfg_User_Shared_Switch.InitializeBootcfgUserSharedSwitchData
        localItemIndex += 1
        bootcfgAddSwitches.Item(localItemIndex) = _Bootcfg_Password_Shared_Switch.InitializeBootcfgPasswordSharedSwitchData

        ' Continues after the shared items' syntax positions 5, 6 and 7; each local item
        ' pre-increments, so /MM gets 8, /BV 9, /SO 10, /NG 11, /ID 12 and Help 13.
        Dim myCommandItemsSyntaxPosition As Integer = 7
        'Command Help Item bc/add...
        itm = InitializeMyCommandItem()
        localItemIndex += 1 : myCommandItemsSyntaxPosition += 1
        With itm
            .Index = localItemIndex
            .DisplayName = "Maximum RAM"
            .Switch = "/MM"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Group 1 background marks the command-specific items, while the shared items set
            ' group 3 on themselves.
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = myCommandItemsSyntaxPosition
        End With
        bootcfgAddSwitches.Item(localItemIndex) = itm
        'Command Help Item bc/add...
        itm = InitializeMyCommandItem()
        localItemIndex += 1 : myCommandItemsSyntaxPosition += 1
        With itm
            .Index = localItemIndex
            .DisplayName = "Use Standard VGA Mode"
            .Switch = "/BV"
            ' A check box takes no typed value, unlike the /MM text box above, so this switch is
            ' either present or absent.
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = myCommandItemsSyntaxPosition
        End With
        bootcfgAddSwitches.Item(localItemIndex) = itm

        'Command Help Item bc/add...
        itm = InitializeMyCommandItem()
        localItemIndex += 1 : myCommandItemsSyntaxPosition += 1
        With itm
            .Index = localItemIndex
            .DisplayName = "Display Loaded Device Driver Names"
            .Switch = "/SO"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = myCommandItemsSyntaxPosition
        End With
        bootcfgAddSwitches.Item(localItemIndex) = itm
        'Command Help Item bc/add...
        itm = InitializeMyCommandItem()
        localItemIndex += 1 : myCommandItemsSyntaxPosition += 1
        With itm
            .Index = localItemIndex
            .DisplayName = "Disable Windows Progress Bar"
            .Switch = "/NG"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = myCommandItemsSyntaxPosition
        End With
        bootcfgAddSwitches.Item(localItemIndex) = itm
        'Command switch item bc/add...
        itm = InitializeMyCommandItem()
        localItemIndex += 1 : myCommandItemsSyntaxPosition += 1
        With itm
            .Index = localItemIndex
            .DisplayName = "Boot ID"
            .Switch = "/ID"
            ' Boot ID is the only add switch marked required.
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = myCommandItemsSyntaxPosition
        End With
        bootcfgAddSwitches.Item(localItemIndex) = itm

        ' The help item is built with New rather than InitializeMyCommandItem, flagged as help and
        ' run on double-click; it takes slot 8 and syntax position 13.
        Dim bootcfgAddHelp As New MyCommandItem
        myCommandItemsSyntaxPosition += 1
        With bootcfgAddHelp
            localItemIndex += 1
            .Index = localItemIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = myCommandItemsSyntaxPosition
        End With
        bootcfgAddSwitches.Item(localItemIndex) = bootcfgAddHelp

        'Remove all the uninitialized array elements
        ReDim Preserve bootcfgAddSwitches.Item(localItemIndex)
        ' Count is one more than the last slot, 8 + 1 = 9, matching the trimmed array length.
        bootcfgAddSwitches.Count = localItemIndex + 1
        Return bootcfgAddSwitches
    End Function
End Module
