''' <summary>
''' Builds the item list for the bootcfg debug1394 command. It holds the shared system, user and
''' password items in slots 0 to 2, a required value chosen from onOffCombO_, an optional channel,
''' the required boot ID and a help item. As in the debug command, the value item has no switch and
''' a fixed syntax position of 3. The counter that started at 7 still advances past the value item,
''' so /CH gets 9, /ID 10 and Help 11. The array is trimmed to the 7 items written.
''' </summary>
Module BOOTCFG_Debug1394
    Public Function InitializeBOOTCFGDebug1394Data() As MyCommandItemCollection
        Dim bootcfgDebug1394Switches As New MyCommandItemCollection, itm As New MyCommandItem

        With bootcfgDebug1394Switches
            ReDim .Item(25)
            .ExtractDataOfSelectedItemOnly = False
            .CurrentlySelectedItemIndex = -1
            .IsEndOfBranch = True
        End With

        Dim localItemIndex As Integer = -1

        '"SharedItems" is an array of predefined Command Items. The data they
        '... contain is shared among all the calls to these commands.
        'Index 0 is reserved for the first item of the shared Command Items
        'Command Help Item bc/debug1394...
        localItemIndex += 1
        bootcfgDebug1394Switches.Item(localItemIndex) = _Bootcfg_System_Shared_Switch.InitializeBootcfgSystemSharedSwitchData
        localItemIndex += 1
        bootcfgDebug1394Switches.Item(localItemIndex) = _Bootcfg_User_Shared_Switch.InitializeBootcfgUserSharedSwitchData
        localItemIndex += 1
        bootcfgDebug1394Switches.Item(localItemIndex) = _Bootcfg_Password_Shared_Switch.InitializeBootcfgPasswordSharedSwitchData

        Dim myCommandItemsSyntaxPosition As Integer = 7
        'Command Help Item bc/debug1394...
        itm = InitializeMyCommandItem()
        localItemIndex += 1 : myCommandItemsSyntaxPosition += 1
        With itm
            .Index = localItemIndex
            .DisplayName = "Value"
            ' Reuses the onOffCombO_ list instead of filling its own entries the way the debug
            ' command does.
            .ComboBoxItems = onOffCombO_
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Fixed at 3 so the value comes before the shared items at 5 to 7; the counter is not
            ' used here but has already been advanced to 8.
            .SyntaxPosition = 3
        End With
        bootcfgDebug1394Switches.Item(localItemIndex) = itm
        'Command Help Item bc/debug1394...
        itm = InitializeMyCommandItem()
        localItemIndex += 1 : myCommandItemsSyntaxPosition += 1
        With itm
            .Index = localItemIndex
            .DisplayName = "Channel"
            .Switch = "/CH"
            ' The channel is a free text box; no range is checked here.
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = myCommandItemsSyntaxPosition
        End With
        bootcfgDebug1394Switches.Item(localItemIndex) = itm
        'Command switch item bc/debug1394...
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
        bootcfgDebug1394Switches.Item(localItemIndex) = itm

        Dim bootcfgDebug1394Help As New MyCommandItem
        myCommandItemsSyntaxPosition += 1
        With bootcfgDebug1394Help
            localItemIndex += 1
            .Index = localItemIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = myCommandItemsSyntaxPosition
        End With
        bootcfgDebug1394Switches.Item(localItemIndex) = bootcfgDebug1394Help

        'Remove all the uninitialized array elements
        ReDim Preserve bootcfgDebug1394Switches.Item(localItemIndex)
        ' Slot 6 is the last one written, so Count is 7.
        bootcfgDebug1394Switches.Count = localItemIndex + 1
        Return bootcfgDebug1394Switches
    End Function
End Module
