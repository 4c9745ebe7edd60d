''' <summary>
''' Builds the item list for the bootcfg debug command. It holds the shared system, user and
''' password items in slots 0 to 2, a required on/off/edit value, optional port and baud rate
''' choices, the required boot ID and a help item. Unlike the switch items, the value item has no
''' switch text and a fixed syntax position of 3, which places it ahead of the shared items at 5 to
''' 7. The value, port and baud items each fill their own combo box list and keep its Count equal to
''' the number of elements. The result holds 8 items.
''' </summary>
Module BOOTCFG_Debug
    Public Function InitializeBOOTCFGDebugData() As MyCommandItemCollection
        Dim bootcfgDebugSwitches As New MyCommandItemCollection, itm As New MyCommandItem

        With bootcfgDebugSwitches
            ReDim .Item(25)
            .ExtractDataOfSelectedItemOnly = False
            .CurrentlySelectedItemIndex = -1
            .IsEndOfBranch = True
        End With

        Dim localItemIndex As Integer = -1

        '"SharedItems" is an array of predefined Command Items. The data they
        '... contain is shared among all the calls to these commands.
        'Index 0 is reserved for the first item of the shared Command Items
        'Command Help Item bc/debug...
        localItemIndex += 1
        bootcfgDebugSwitches.Item(localItemIndex) = _Bootcfg_System_Shared_Switch.InitializeBootcfgSystemSharedSwitchData
        localItemIndex += 1
        bootcfgDebugSwitches.Item(localItemIndex) = _Bootcfg_User_Shared_Switch.InitializeBootcfgUserSharedSwitchData
        localItemIndex += 1
        bootcfgDebugSwitches.Item(localItemIndex) = _Bootcfg_Password_Shared_Switch.InitializeBootcfgPasswordSharedSwitchData

        ' Starts at 7 to follow the shared items' positions. It is still incremented for the value
        ' item, which does not use it, so /PORT gets 9, /BAUD 10, /ID 11 and Help 12.
        Dim myCommandItemsSyntaxPosition As Integer = 7
        'Command Help Item bc/debug...
        itm = InitializeMyCommandItem()
        localItemIndex += 1 : myCommandItemsSyntaxPosition += 1
        With itm
            .Index = localItemIndex
            .DisplayName = "Value"
            ' No Switch is set for this item; its text comes from the ComboBoxItems entries below,
            ' each of which pairs a display name with a switch string.
            .ForceTextValueColorToSwitchColor = True

            ' Count and the ReDim bound must agree: Count 3 needs upper bound 2, giving slots 0 to
            ' 2. The same rule gives 4 and 3 for the ports and 5 and 4 for the baud rates.
            .ComboBoxItems.Count = 3
            ReDim .ComboBoxItems.Item(2)

            .ComboBoxItems.Item(0).DisplayName = "On"
            .ComboBoxItems.Item(0).Switch = "ON"
            .ComboBoxItems.Item(1).DisplayName = "Off"
            .ComboBoxItems.Item(1).Switch = "OFF"
            .ComboBoxItems.Item(2).DisplayName = "Edit"
            .ComboBoxItems.Item(2).Switch = "EDIT"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Fixed at 3 instead of taking the counter, so the value comes before the shared
            ' items' positions 5 to 7, while the counter has still moved on to 8.
            .SyntaxPosition = 3
        End With
        bootcfgDebugSwitches.Item(localItemIndex) = itm
        'Command Help Item bc/debug...
        itm = InitializeMyCommandItem()
        localItemIndex += 1 : myCommandItemsSyntaxPosition += 1
        With itm
            .Index = localItemIndex
            .DisplayName = "Port"
            .Switch = "/PORT"
            ' Four entries, COM1 to COM4, each with the same text for display and switch.
            .ComboBoxItems.Count = 4
            ReDim .ComboBoxItems.Item(3)
            .ComboBoxItems.Item(0).DisplayName = "COM1"
            .ComboBoxItems.Item(0).Switch = "COM1"
            .ComboBoxItems.Item(1).DisplayName = "COM2"
            .ComboBoxItems.Item(1).Switch = "COM2"
            .ComboBoxItems.Item(2).DisplayName = "COM3"
            .ComboBoxItems.Item(2).Switch = "COM3"
            .ComboBoxItems.Item(3).DisplayName = "COM4"
            .ComboBoxItems.Item(3).Switch = "COM4"
            .InputControlType = InputControlTypeEnum.ComboBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = myCommandItemsSyntaxPosition
        End With
        bootcfgDebugSwitches.Item(localItemIndex) = itm
        'Command Help Item bc/debug...
        itm = InitializeMyCommandItem()
        localItemIndex += 1 : myCommandItemsSyntaxPosition += 1
        With itm
            .Index = localItemIndex
            .DisplayName = "Baud Rate"
            .Switch = "/BAUD"
            ' Display names and switch strings are identical here, so the list shows exactly the
            ' text placed after /BAUD.
            .ComboBoxItems.Count = 5
            ReDim .ComboBoxItems.Item(4)
            .ComboBoxItems.Item(0).DisplayName = "9600"
            .ComboBoxItems.Item(0).Switch = "9600"
            .ComboBoxItems.Item(1).DisplayName = "19200"
            .ComboBoxItems.Item(1).Switch = "19200"
            .ComboBoxItems.Item(2).DisplayName = "38400"
            .ComboBoxItems.Item(2).Switch = "38400"
            .ComboBoxItems.Item(3).DisplayName = "57600"
            .ComboBoxItems.Item(3).Switch = "57600"
            .ComboBoxItems.Item(4).DisplayName = "115200"
            .ComboBoxItems.Item(4).Switch = "115200"
            .InputControlType = InputControlTypeEnum.ComboBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = myCommandItemsSyntaxPosition
        End With
        bootcfgDebugSwitches.Item(localItemIndex) = itm
        'Command switch item bc/debug...
        itm = InitializeMyCommandItem()
        localItemIndex += 1 : myCommandItemsSyntaxPosition += 1
        With itm
            .Index = localItemIndex
            .DisplayName = "Boot ID"
            .Switch = "/ID"
            ' Boot ID sits in slot 6 and is, with the value item, one of the two required items in
            ' this list.
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = myCommandItemsSyntaxPosition
        End With
        bootcfgDebugSwitches.Item(localItemIndex) = itm

        Dim bootcfgDebugHelp As New MyCommandItem
        ' Help takes slot 7 and syntax position 12, after every other item.
        myCommandItemsSyntaxPosition += 1
        With bootcfgDebugHelp
            localItemIndex += 1
            .Index = localItemIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = myCommandItemsSyntaxPosition
        End With
        bootcfgDebugSwitches.Item(localItemIndex) = bootcfgDebugHelp

        'Remove all the uninitialized array elements
        ReDim Preserve bootcfgDebugSwitches.Item(localItemIndex)
        ' The last slot is 7 (help), so Count is 8.
        bootcfgDebugSwitches.Count = localItemIndex + 1
        Return bootcfgDebugSwitches
    End Function
End Module
