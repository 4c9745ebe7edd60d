' Builds menu trees for two command-line tools as nested MyCommandItemCollection values that a
' caller reads to list options and assemble a command line. InitializeBootConfigData fills an
' eleven-entry BootCFG top level and calls one builder per entry to attach that entry's option
' list, so one call builds every child list. The EMS, Query, RAW, RemoveSwitches and Timeout
' builders here share one pattern: seed three shared switches, append their own items and a Help
' item, then trim the array to what was filled. InitializeCscriptData builds a single flat,
' fixed-size list. Builders keep no state between calls and only read global colour values.
#Region "bootcfg"
Module BootConfig
    ''' <summary>
    ''' Fills the top level with one entry per BootCFG operation. Each entry's Switch is the
    ''' operation keyword, and its SubCommandsCollection comes straight from that operation's
    ''' builder, so child lists exist as soon as this returns. The function name serves as the
    ''' return variable throughout, so every field is set directly on it.
    ''' </summary>
    Public Function InitializeBootConfigData() As MyCommandItemCollection

        ' Count and the array bound must agree. With Count 11 the ReDim gives bounds 0 to 10,
        ' which matches the eleven Item assignments below, so adding an operation means raising
        ' this number as well.
        InitializeBootConfigData.Count = 11
        ReDim InitializeBootConfigData.Item(InitializeBootConfigData.Count - 1)
        ' True here at the top level, while every child list in this file sets it False, so the
        ' two levels are configured differently on purpose.
        InitializeBootConfigData.ExtractDataOfSelectedItemOnly = True
        ' -1 marks that no operation is selected when the tree is first built; every collection in
        ' this file starts this way.
        InitializeBootConfigData.CurrentlySelectedItemIndex = -1

        InitializeBootConfigData.ParentName = "BootCFG"

        ' Items are written field by field straight into the array slots that the ReDim created.
        ' Each Index equals its slot, and all eleven operations share SyntaxPosition 2.
        InitializeBootConfigData.Item(0).DisplayName = "Add switches"
        InitializeBootConfigData.Item(0).Description = "Add operating system load options for a specified operating system entry"
        InitializeBootConfigData.Item(0).SyntaxPosition = 2
        InitializeBootConfigData.Item(0).Switch = "/addsw"
        InitializeBootConfigData.Item(0).Index = 0
        InitializeBootConfigData.Item(0).SubCommandsCollection = InitializeBOOTCFGAddSwitchesData()
        InitializeBootConfigData.Item(1).DisplayName = "Copy"
        InitializeBootConfigData.Item(1).Description = "copy an existing boot entry"
        InitializeBootConfigData.Item(1).SyntaxPosition = 2
        InitializeBootConfigData.Item(1).Switch = "/copy"
        InitializeBootConfigData.Item(1).Index = 1
        InitializeBootConfigData.Item(1).SubCommandsCollection = InitializeBOOTCFGCopyData()
        InitializeBootConfigData.Item(2).DisplayName = "Debug 1394"
        InitializeBootConfigData.Item(2).Description = "Configure 1394 port debugging for a specified operating system entry"
        InitializeBootConfigData.Item(2).SyntaxPosition = 2
        InitializeBootConfigData.Item(2).Switch = "/dbg1394"
        InitializeBootConfigData.Item(2).Index = 2
        InitializeBootConfigData.Item(2).SubCommandsCollection = InitializeBOOTCFGDebug1394Data()
        InitializeBootConfigData.Item(3).DisplayName = "Debug"
        InitializeBootConfigData.Item(3).Description = "Add or change the debug settings for a specified operating system entry"
        InitializeBootConfigData.Item(3).SyntaxPosition = 2
        InitializeBootConfigData.Item(3).Switch = "/debug"
        InitializeBootConfigData.Item(3).Index = 3
        InitializeBootConfigData.Item(3).SubCommandsCollection = InitializeBOOTCFGDebugData()
        InitializeBootConfigData.Item(4).DisplayName = "Default"
        InitializeBootConfigData.Item(4).Description = "Specify the operating system entry to designate as the default"
        InitializeBootConfigData.Item(4).SyntaxPosition = 2
        InitializeBootConfigData.Item(4).Switch = "/default"
        InitializeBootConfigData.Item(4).Index = 4
        InitializeBootConfigData.Item(4).SubCommandsCollection = InitializeBOOTCFGDefaultData()
        InitializeBootConfigData.Item(5).DisplayName = "Delete"
        InitializeBootConfigData.Item(5).Description = "Delete an operating system entry in the [operating systems] section of the Boot.ini file"
        InitializeBootConfigData.Item(5).SyntaxPosition = 2
        InitializeBootConfigData.Item(5).Switch = "/delete"
        InitializeBootConfigData.Item(5).Index = 5
        InitializeBootConfigData.Item(5).SubCommandsCollection = InitializeBOOTCFGDeleteData()
        InitializeBootConfigData.Item(6).DisplayName = "EMS"
        InitializeBootConfigData.Item(6).Description = "Enable a user to add or change the settings for redirection of the Emergency Management Services console to a remote computer"
        InitializeBootConfigData.Item(6).SyntaxPosition = 2
        InitializeBootConfigData.Item(6).Switch = "/ems"
        InitializeBootConfigData.Item(6).Index = 6
        InitializeBootConfigData.Item(6).SubCommandsCollection = InitializeBOOTCFGEMSData()
        InitializeBootConfigData.Item(7).DisplayName = "Query"
        InitializeBootConfigData.Item(7).Description = "Query and display the [boot loader] and [operating systems] section entries from Boot.ini"
        InitializeBootConfigData.Item(7).SyntaxPosition = 2
        InitializeBootConfigData.Item(7).Switch = "/query"
        InitializeBootConfigData.Item(7).Index = 7
        ' Query is the only top-level entry flagged ExecuteOnDBLClick. Its child list, from
        ' InitializeBOOTCFGQueryData, adds nothing but Help after the three shared switches.
        InitializeBootConfigData.Item(7).ExecuteOnDBLClick = True
        InitializeBootConfigData.Item(7).SubCommandsCollection = InitializeBOOTCFGQueryData()
        InitializeBootConfigData.Item(8).DisplayName = "Raw"
        InitializeBootConfigData.Item(8).Description = "Add operating system load options specified as a string to an operating system entry in the [operating systems] section of the Boot.ini file"
        InitializeBootConfigData.Item(8).SyntaxPosition = 2
        InitializeBootConfigData.Item(8).Switch = "/raw"
        InitializeBootConfigData.Item(8).Index = 8
        InitializeBootConfigData.Item(8).SubCommandsCollection = InitializeBOOTCFGRAWData()
        InitializeBootConfigData.Item(9).DisplayName = "Rem switches"
        InitializeBootConfigData.Item(9).Description = "Remove operating system load options for a specified operating system entry"
        InitializeBootConfigData.Item(9).SyntaxPosition = 2
        InitializeBootConfigData.Item(9).Switch = "/rmsw"
        InitializeBootConfigData.Item(9).Index = 9
        InitializeBootConfigData.Item(9).SubCommandsCollection = InitializeBOOTCFGRemoveSwitchesData()
        InitializeBootConfigData.Item(10).DisplayName = "Timeout"
        InitializeBootConfigData.Item(10).Description = "Change the operating system boot selection screen time-out value"
        InitializeBootConfigData.Item(10).SyntaxPosition = 2
        InitializeBootConfigData.Item(10).Switch = "/timeout"
        InitializeBootConfigData.Item(10).Index = 10
        InitializeBootConfigData.Item(10).SubCommandsCollection = InitializeBOOTCFGTimeoutData()
    End Function
End Module

''' <summary>
''' Holds only the builder for the /ems child list.
''' </summary>
Module BOOTCFG_EMS
    ''' <summary>
    ''' Builds the /ems list from three shared switches, a required Value choice, Port, Baud Rate,
    ''' Boot ID and Help. ItemIndex starts at -1 and is raised before each write, so it always names
    ''' the last filled slot. With eight items it ends at 7, which gives Count 8.
    ''' </summary>
    Public Function InitializeBOOTCFGEMSData() As MyCommandItemCollection
        Dim TmpCmmandItem As MyCommandItem
        Dim CommandCollection As New MyCommandItemCollection
        ' Starts with 26 slots, bounds 0 to 25, as room to fill; the ReDim Preserve at the end
        ' trims the unused tail. A builder that wrote more than 26 items would run past this
        ' bound.
        ReDim CommandCollection.Item(25)
        CommandCollection.ExtractDataOfSelectedItemOnly = False
        CommandCollection.CurrentlySelectedItemIndex = -1
        ' Every child list in this file sets IsEndOfBranch, and so does the Cscript list; the
        ' BootCFG top level does not.
        CommandCollection.IsEndOfBranch = True
        TmpCmmandItem = New MyCommandItem
        Dim HelpItem As MyCommandItem
        Dim ItemIndex As Integer = -1
        ' SyntaxPos starts at 7 and is raised once for each item added after the shared switches,
        ' so items that take it get 8 or more. Items with a fixed position still raise the
        ' counter.
        Dim SyntaxPos As Integer = 7

        ItemIndex += 1
        ' Slots 0 to 2 always hold the three shared switches exactly as returned. This builder
        ' sets neither their Index nor their SyntaxPosition.
        CommandCollection.Item(ItemIndex) = InitializeBootcfgSystemSharedSwitchData()
        ItemIndex += 1
        CommandCollection.Item(ItemIndex) = InitializeBootcfgUserSharedSwitchData()
        ItemIndex += 1
        CommandCollection.Item(ItemIndex) = InitializeBootcfgPasswordSharedSwitchData()

        ' Regular items come from InitializeMyCommandItem, while the Help item below is created
        ' with New.
        TmpCmmandItem = InitializeMyCommandItem()
        ItemIndex += 1
        ' SyntaxPos moves to 8 here even though this item uses the fixed position 3. As a result
        ' Port gets 9, Baud Rate 10, Boot ID 11 and Help 12.
        SyntaxPos += 1
        TmpCmmandItem.Index = ItemIndex
        ' Value sets no Switch, so its chosen or typed text takes position 3 on its own. It is the
        ' only item added in this builder with IsRequired set.
        TmpCmmandItem.DisplayName = "Value"
        TmpCmmandItem.ForceTextValueColorToSwitchColor = True
        TmpCmmandItem.ComboBoxItems.Count = 3
        ReDim TmpCmmandItem.ComboBoxItems.Item(TmpCmmandItem.ComboBoxItems.Count - 1)
        ' Each combo entry pairs a caption with the literal value text; for these three entries
        ' the two differ only in case.
        TmpCmmandItem.ComboBoxItems.Item(0).DisplayName = "On"
        TmpCmmandItem.ComboBoxItems.Item(0).Switch = "ON"
        TmpCmmandItem.ComboBoxItems.Item(1).DisplayName = "Off"
        TmpCmmandItem.ComboBoxItems.Item(1).Switch = "OFF"
        TmpCmmandItem.ComboBoxItems.Item(2).DisplayName = "Edit"
        TmpCmmandItem.ComboBoxItems.Item(2).Switch = "EDIT"
        TmpCmmandItem.IsRequired = True
        TmpCmmandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = 3
        CommandCollection.Item(ItemIndex) = TmpCmmandItem

        TmpCmmandItem = InitializeMyCommandItem()
        ItemIndex += 1
        SyntaxPos += 1
        TmpCmmandItem.Index = ItemIndex
        TmpCmmandItem.DisplayName = "Port"
        TmpCmmandItem.Switch = "/PORT"
        ' Port offers four named ports and one BIOS entry. All are presets in a TextAndComboBox,
        ' so the list is paired with a text field.
        TmpCmmandItem.ComboBoxItems.Count = 5
        ReDim TmpCmmandItem.ComboBoxItems.Item(TmpCmmandItem.ComboBoxItems.Count - 1)
        TmpCmmandItem.ComboBoxItems.Item(0).DisplayName = "COM1"
        TmpCmmandItem.ComboBoxItems.Item(0).Switch = "COM1"
        TmpCmmandItem.ComboBoxItems.Item(1).DisplayName = "COM2"
        TmpCmmandItem.ComboBoxItems.Item(1).Switch = "COM2"
        TmpCmmandItem.ComboBoxItems.Item(2).DisplayName = "COM3"
        TmpCmmandItem.ComboBoxItems.Item(2).Switch = "COM3"
        TmpCmmandItem.ComboBoxItems.Item(3).DisplayName = "COM4"
        TmpCmmandItem.ComboBoxItems.Item(3).Switch = "COM4"
        ' The caption and the value differ here ("Use BIOS settings" against BIOSSET), so
        ' DisplayName and Switch are not interchangeable.
        TmpCmmandItem.ComboBoxItems.Item(4).DisplayName = "Use BIOS settings"
        TmpCmmandItem.ComboBoxItems.Item(4).Switch = "BIOSSET"
        TmpCmmandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = SyntaxPos
        CommandCollection.Item(ItemIndex) = TmpCmmandItem

        TmpCmmandItem = InitializeMyCommandItem()
        ItemIndex += 1
        SyntaxPos += 1
        TmpCmmandItem.Index = ItemIndex
        TmpCmmandItem.DisplayName = "Baud Rate"
        TmpCmmandItem.Switch = "/BAUD"
        ' Five baud presets, where the caption and the value are the same text.
        TmpCmmandItem.ComboBoxItems.Count = 5
        ReDim TmpCmmandItem.ComboBoxItems.Item(TmpCmmandItem.ComboBoxItems.Count - 1)
        TmpCmmandItem.ComboBoxItems.Item(0).DisplayName = "9600"
        TmpCmmandItem.ComboBoxItems.Item(0).Switch = "9600"
        TmpCmmandItem.ComboBoxItems.Item(1).DisplayName = "19200"
        TmpCmmandItem.ComboBoxItems.Item(1).Switch = "19200"
        TmpCmmandItem.ComboBoxItems.Item(2).DisplayName = "38400"
        TmpCmmandItem.ComboBoxItems.Item(2).Switch = "38400"
        TmpCmmandItem.ComboBoxItems.Item(3).DisplayName = "57600"
        TmpCmmandItem.ComboBoxItems.Item(3).Switch = "57600"
        TmpCmmandItem.ComboBoxItems.Item(4).DisplayName = "115200"
        TmpCmmandItem.ComboBoxItems.Item(4).Switch = "115200"
        TmpCmmandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = SyntaxPos
        CommandCollection.Item(ItemIndex) = TmpCmmandItem

        TmpCmmandItem = InitializeMyCommandItem()
        ItemIndex += 1
        SyntaxPos += 1
        TmpCmmandItem.Index = ItemIndex
        TmpCmmandItem.DisplayName = "Boot ID"
        ' Boot ID is optional in this list but required in the RAW and RemoveSwitches lists.
        TmpCmmandItem.Switch = "/ID"
        TmpCmmandItem.InputControlType = InputControlTypeEnum.TextBox
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = SyntaxPos
        CommandCollection.Item(ItemIndex) = TmpCmmandItem

        ' Help is created with New, not InitializeMyCommandItem, and is flagged IsHelpItem and
        ' ExecuteOnDBLClick. It always takes the last slot and the highest SyntaxPos value.
        HelpItem = New MyCommandItem
        ItemIndex += 1
        SyntaxPos += 1
        HelpItem.Index = ItemIndex
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "/?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = SyntaxPos
        CommandCollection.Item(ItemIndex) = HelpItem

        ' ReDim Preserve keeps slots 0 to ItemIndex and drops the unused tail of the 26-slot
        ' array. Count is then set to ItemIndex + 1 so that it matches the trimmed length.
        ReDim Preserve CommandCollection.Item(ItemIndex)
        CommandCollection.Count = ItemIndex + 1
        InitializeBOOTCFGEMSData = CommandCollection
    End Function
End Module

Module BOOTCFG_Query
    ''' <summary>
    ''' Builds the /query list from only the three shared switches and Help. No other item raises
    ''' SyntaxPos, so Help gets 8. ItemIndex ends at 3, which gives Count 4.
    ''' </summary>
    Public Function InitializeBOOTCFGQueryData() As MyCommandItemCollection
        Dim TmpCmmandItem As MyCommandItem
        Dim CommandCollection As New MyCommandItemCollection
        ReDim CommandCollection.Item(25)
        CommandCollection.ExtractDataOfSelectedItemOnly = False
        CommandCollection.CurrentlySelectedItemIndex = -1
        CommandCollection.IsEndOfBranch = True
        TmpCmmandItem = New MyCommandItem
        Dim HelpItem As MyCommandItem
        Dim ItemIndex As Integer = -1
        Dim SyntaxPos As Integer = 7

        ItemIndex += 1
        CommandCollection.Item(ItemIndex) = InitializeBootcfgSystemSharedSwitchData()
        ItemIndex += 1
        CommandCollection.Item(ItemIndex) = InitializeBootcfgUserSharedSwitchData()
        ItemIndex += 1
        CommandCollection.Item(ItemIndex) = InitializeBootcfgPasswordSharedSwitchData()

        ' Help sits directly after the shared switches at slot 3.
        HelpItem = New MyCommandItem
        ItemIndex += 1
        SyntaxPos += 1
        HelpItem.Index = ItemIndex
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "/?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = SyntaxPos
        CommandCollection.Item(ItemIndex) = HelpItem

        ' Trims the 26 slots down to 4 here.
        ReDim Preserve CommandCollection.Item(ItemIndex)
        CommandCollection.Count = ItemIndex + 1
        InitializeBOOTCFGQueryData = CommandCollection
    End Function
End Module

Module BOOTCFG_RAW
    ''' <summary>
    ''' Builds the /raw list from three shared switches, a required OS_Options text at position 3,
    ''' the /A checkbox at position 4, a required Boot ID and Help. Unlike the other builders, the
    ''' first two items added here do not raise SyntaxPos. So Boot ID gets 8 and Help 9, and
    ''' ItemIndex ends at 5, which gives Count 6.
    ''' </summary>
    Public Function InitializeBOOTCFGRAWData() As MyCommandItemCollection
        Dim TmpCmmandItem As MyCommandItem
        Dim CommandCollection As New MyCommandItemCollection
        ReDim CommandCollection.Item(25)
        CommandCollection.ExtractDataOfSelectedItemOnly = False
        CommandCollection.CurrentlySelectedItemIndex = -1
        CommandCollection.IsEndOfBranch = True
        TmpCmmandItem = New MyCommandItem
        Dim HelpItem As MyCommandItem
        Dim ItemIndex As Integer = -1
        Dim SyntaxPos As Integer = 7

        ItemIndex += 1
        CommandCollection.Item(ItemIndex) = InitializeBootcfgSystemSharedSwitchData()
        ItemIndex += 1
        CommandCollection.Item(ItemIndex) = InitializeBootcfgUserSharedSwitchData()
        ItemIndex += 1
        CommandCollection.Item(ItemIndex) = InitializeBootcfgPasswordSharedSwitchData()

        ' OS_Options sets no Switch, so its text alone fills fixed position 3.
        TmpCmmandItem = InitializeMyCommandItem()
        ItemIndex += 1
        TmpCmmandItem.Index = ItemIndex
        TmpCmmandItem.DisplayName = "OS_Options"
        TmpCmmandItem.IsRequired = True
        ' Among the BootCFG lists in this file only this item sets AutoQuote; the Cscript script
        ' path is the other item that sets it.
        TmpCmmandItem.AutoQuote = True
        TmpCmmandItem.InputControlType = InputControlTypeEnum.TextBox
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = 3
        CommandCollection.Item(ItemIndex) = TmpCmmandItem

        TmpCmmandItem = InitializeMyCommandItem()
        ItemIndex += 1
        TmpCmmandItem.Index = ItemIndex
        ' Fixed position 4 keeps /A directly after the options text, whatever SyntaxPos holds.
        TmpCmmandItem.DisplayName = "Appended To Existing OS Options."
        TmpCmmandItem.Switch = "/A"
        TmpCmmandItem.InputControlType = InputControlTypeEnum.CheckBox
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = 4
        CommandCollection.Item(ItemIndex) = TmpCmmandItem

        ' Boot ID is the first item in this builder that raises SyntaxPos, which takes it from 7
        ' to 8.
        TmpCmmandItem = InitializeMyCommandItem()
        ItemIndex += 1
        SyntaxPos += 1
        TmpCmmandItem.Index = ItemIndex
        TmpCmmandItem.DisplayName = "Boot ID"
        TmpCmmandItem.Switch = "/ID"
        TmpCmmandItem.IsRequired = True
        TmpCmmandItem.InputControlType = InputControlTypeEnum.TextBox
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = SyntaxPos
        CommandCollection.Item(ItemIndex) = TmpCmmandItem

        HelpItem = New MyCommandItem
        ItemIndex += 1
        SyntaxPos += 1
        HelpItem.Index = ItemIndex
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "/?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = SyntaxPos
        CommandCollection.Item(ItemIndex) = HelpItem

        ' Trims the array to slots 0 to 5, six items in all.
        ReDim Preserve CommandCollection.Item(ItemIndex)
        CommandCollection.Count = ItemIndex + 1
        InitializeBOOTCFGRAWData = CommandCollection
    End Function
End Module

Module BOOTCFG_RemoveSwitches
    ''' <summary>
    ''' Builds the /rmsw list from three shared switches, four checkboxes (/MM, /BV, /SO, /NG), a
    ''' required Boot ID and Help. Every item added here takes its position from SyntaxPos: 8 to 11
    ''' for the checkboxes, 12 for Boot ID and 13 for Help. ItemIndex ends at 8, which gives Count
    ''' 9.
    ''' </summary>
    Public Function InitializeBOOTCFGRemoveSwitchesData() As MyCommandItemCollection
        Dim TmpCmmandItem As MyCommandItem
        Dim CommandCollection As New MyCommandItemCollection
        ReDim CommandCollection.Item(25)
        CommandCollection.ExtractDataOfSelectedItemOnly = False
        CommandCollection.CurrentlySelectedItemIndex = -1
        CommandCollection.IsEndOfBranch = True
        TmpCmmandItem = New MyCommandItem
        Dim HelpItem As MyCommandItem
        Dim ItemIndex As Integer = -1
        Dim SyntaxPos As Integer = 7

        ItemIndex += 1
        CommandCollection.Item(ItemIndex) = InitializeBootcfgSystemSharedSwitchData()
        ItemIndex += 1
        CommandCollection.Item(ItemIndex) = InitializeBootcfgUserSharedSwitchData()
        ItemIndex += 1
        CommandCollection.Item(ItemIndex) = InitializeBootcfgPasswordSharedSwitchData()

        ' None of the four checkboxes sets an ExclusiveList, unlike the paired Cscript switches.
        TmpCmmandItem = InitializeMyCommandItem()
        ItemIndex += 1
        SyntaxPos += 1
        TmpCmmandItem.Index = ItemIndex
        TmpCmmandItem.DisplayName = "Maximum RAM"
        TmpCmmandItem.Switch = "/MM"
        TmpCmmandItem.InputControlType = InputControlTypeEnum.CheckBox
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = SyntaxPos
        CommandCollection.Item(ItemIndex) = TmpCmmandItem

        TmpCmmandItem = InitializeMyCommandItem()
        ItemIndex += 1
        SyntaxPos += 1
        TmpCmmandItem.Index = ItemIndex
        TmpCmmandItem.DisplayName = "Use Standard VGA Mode"
        TmpCmmandItem.Switch = "/BV"
        TmpCmmandItem.InputControlType = InputControlTypeEnum.CheckBox
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = SyntaxPos
        CommandCollection.Item(ItemIndex) = TmpCmmandItem

        TmpCmmandItem = InitializeMyCommandItem()
        ItemIndex += 1
        SyntaxPos += 1
        TmpCmmandItem.Index = ItemIndex
        TmpCmmandItem.DisplayName = "Display Loaded Device Driver Names"
        TmpCmmandItem.Switch = "/SO"
        TmpCmmandItem.InputControlType = InputControlTypeEnum.CheckBox
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = SyntaxPos
        CommandCollection.Item(ItemIndex) = TmpCmmandItem

        TmpCmmandItem = InitializeMyCommandItem()
        ItemIndex += 1
        SyntaxPos += 1
        TmpCmmandItem.Index = ItemIndex
        TmpCmmandItem.DisplayName = "Disable Windows Progress Bar"
        TmpCmmandItem.Switch = "/NG"
        TmpCmmandItem.InputControlType = InputControlTypeEnum.CheckBox
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = SyntaxPos
        CommandCollection.Item(ItemIndex) = TmpCmmandItem

        ' Boot ID is required here and comes after every checkbox, at position 12.
        TmpCmmandItem = InitializeMyCommandItem()
        ItemIndex += 1
        SyntaxPos += 1
        TmpCmmandItem.Index = ItemIndex
        TmpCmmandItem.DisplayName = "Boot ID"
        TmpCmmandItem.Switch = "/ID"
        TmpCmmandItem.IsRequired = True
        TmpCmmandItem.InputControlType = InputControlTypeEnum.TextBox
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = SyntaxPos
        CommandCollection.Item(ItemIndex) = TmpCmmandItem

        HelpItem = New MyCommandItem
        ItemIndex += 1
        SyntaxPos += 1
        HelpItem.Index = ItemIndex
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "/?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = SyntaxPos
        CommandCollection.Item(ItemIndex) = HelpItem

        ' Trims the array to slots 0 to 8, nine items in all.
        ReDim Preserve CommandCollection.Item(ItemIndex)
        CommandCollection.Count = ItemIndex + 1
        InitializeBOOTCFGRemoveSwitchesData = CommandCollection
    End Function
End Module

Module BOOTCFG_Timeout
    ''' <summary>
    ''' Builds the /timeout list from three shared switches, a required Seconds text at fixed
    ''' position 3 and Help. Seconds still raises SyntaxPos to 8, so Help gets 9. ItemIndex ends at
    ''' 4, which gives Count 5.
    ''' </summary>
    Public Function InitializeBOOTCFGTimeoutData() As MyCommandItemCollection
        Dim TmpCmmandItem As MyCommandItem
        Dim CommandCollection As New MyCommandItemCollection
        ReDim CommandCollection.Item(25)
        CommandCollection.ExtractDataOfSelectedItemOnly = False
        CommandCollection.CurrentlySelectedItemIndex = -1
        CommandCollection.IsEndOfBranch = True
        TmpCmmandItem = New MyCommandItem
        Dim HelpItem As MyCommandItem
        Dim ItemIndex As Integer = -1
        Dim SyntaxPos As Integer = 7

        ItemIndex += 1
        CommandCollection.Item(ItemIndex) = InitializeBootcfgSystemSharedSwitchData()
        ItemIndex += 1
        CommandCollection.Item(ItemIndex) = InitializeBootcfgUserSharedSwitchData()
        ItemIndex += 1
        CommandCollection.Item(ItemIndex) = InitializeBootcfgPasswordSharedSwitchData()

        TmpCmmandItem = InitializeMyCommandItem()
        ItemIndex += 1
        SyntaxPos += 1
        TmpCmmandItem.Index = ItemIndex
        ' Seconds sets no Switch, and this builder applies no range or numeric check; the entered
        ' text is the value at position 3.
        TmpCmmandItem.DisplayName = "Seconds"
        TmpCmmandItem.IsRequired = True
        TmpCmmandItem.InputControlType = InputControlTypeEnum.TextBox
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = 3
        CommandCollection.Item(ItemIndex) = TmpCmmandItem

        HelpItem = New MyCommandItem
        ItemIndex += 1
        SyntaxPos += 1
        HelpItem.Index = ItemIndex
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "/?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = SyntaxPos
        CommandCollection.Item(ItemIndex) = HelpItem

        ' Trims the array to slots 0 to 4, five items in all.
        ReDim Preserve CommandCollection.Item(ItemIndex)
        CommandCollection.Count = ItemIndex + 1
        InitializeBOOTCFGTimeoutData = CommandCollection
    End Function
End Module
#End Region

#Region "cscript"
Module Cscript
    ''' <summary>
    ''' Builds one flat Cscript list of 15 items with fixed bounds 0 to 14 and no trim step. Each
    ''' Index equals its slot and each SyntaxPosition equals Index + 2; for example, item 10, //T:,
    ''' sits at position 12. The script path therefore comes first at 2 and Help last at 16.
    ''' </summary>
    Public Function InitializeCscriptData() As MyCommandItemCollection
        ' Count fixes the array size, and every slot from 0 to 14 is assigned below. Adding an
        ' item means updating this number along with the new item's Index and SyntaxPosition.
        InitializeCscriptData.Count = 15
        ReDim InitializeCscriptData.Item(InitializeCscriptData.Count - 1)
        InitializeCscriptData.ExtractDataOfSelectedItemOnly = False
        InitializeCscriptData.IsEndOfBranch = True
        InitializeCscriptData.CurrentlySelectedItemIndex = -1
        Dim TmpCmmandItem As MyCommandItem

        ' Items here are created with New rather than InitializeMyCommandItem.
        TmpCmmandItem = New MyCommandItem
        TmpCmmandItem.Index = 0
        TmpCmmandItem.DisplayName = "Script Name.Extension"
        TmpCmmandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        TmpCmmandItem.InputControlType = InputControlTypeEnum.TextBox
        ' The script path is the only required item in this list and, like the RAW options text,
        ' sets AutoQuote. It also uses the FileOpen browse type.
        TmpCmmandItem.AutoQuote = True
        TmpCmmandItem.IsRequired = True
        TmpCmmandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = 2
        InitializeCscriptData.Item(0) = TmpCmmandItem

        TmpCmmandItem = New MyCommandItem
        TmpCmmandItem.Index = 1
        TmpCmmandItem.DisplayName = "Batch Mode"
        TmpCmmandItem.Switch = "//B"
        ' //B and //I name each other in ExclusiveList, each written with a trailing minus. //Logo
        ' and //Nologo below are paired the same way.
        TmpCmmandItem.ExclusiveList = "//I-"
        TmpCmmandItem.InputControlType = InputControlTypeEnum.CheckBox
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = 3
        InitializeCscriptData.Item(1) = TmpCmmandItem

        TmpCmmandItem = New MyCommandItem
        TmpCmmandItem.Index = 2
        TmpCmmandItem.DisplayName = "Enable Active Debugging"
        TmpCmmandItem.Switch = "//D"
        TmpCmmandItem.InputControlType = InputControlTypeEnum.CheckBox
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = 4
        InitializeCscriptData.Item(2) = TmpCmmandItem

        TmpCmmandItem = New MyCommandItem
        TmpCmmandItem.Index = 3
        TmpCmmandItem.DisplayName = "Use Engine"
        TmpCmmandItem.Switch = "//E:"
        TmpCmmandItem.InputControlType = InputControlTypeEnum.TextBox
        ' ConcatenateTextValueToPrevText is set on exactly the four switches that end in a colon:
        ' //E:, //H:, //Job: and //T:.
        TmpCmmandItem.ConcatenateTextValueToPrevText = True
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = 5
        InitializeCscriptData.Item(3) = TmpCmmandItem

        TmpCmmandItem = New MyCommandItem
        TmpCmmandItem.Index = 4
        TmpCmmandItem.DisplayName = "Default Script Host"
        TmpCmmandItem.Switch = "//H:"
        TmpCmmandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        TmpCmmandItem.ComboBoxItems.Count = 2
        ReDim TmpCmmandItem.ComboBoxItems.Item(TmpCmmandItem.ComboBoxItems.Count - 1)
        ' The caption shows the program file name, while the value drops .exe.
        TmpCmmandItem.ComboBoxItems.Item(0).DisplayName = "CScript.exe"
        TmpCmmandItem.ComboBoxItems.Item(0).Switch = "CScript"
        TmpCmmandItem.ComboBoxItems.Item(1).DisplayName = "WScript.exe (default)"
        TmpCmmandItem.ComboBoxItems.Item(1).Switch = "WScript"
        TmpCmmandItem.ConcatenateTextValueToPrevText = True
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = 6
        InitializeCscriptData.Item(4) = TmpCmmandItem

        ' The second half of the //B pair; its ExclusiveList names //B.
        TmpCmmandItem = New MyCommandItem
        TmpCmmandItem.Index = 5
        TmpCmmandItem.DisplayName = "Interactive Mode"
        TmpCmmandItem.Switch = "//I"
        TmpCmmandItem.ExclusiveList = "//B-"
        TmpCmmandItem.InputControlType = InputControlTypeEnum.CheckBox
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = 7
        InitializeCscriptData.Item(5) = TmpCmmandItem

        TmpCmmandItem = New MyCommandItem
        TmpCmmandItem.Index = 6
        TmpCmmandItem.DisplayName = "Execute WSF Job"
        TmpCmmandItem.Switch = "//Job:"
        TmpCmmandItem.InputControlType = InputControlTypeEnum.TextBox
        TmpCmmandItem.ConcatenateTextValueToPrevText = True
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = 8
        InitializeCscriptData.Item(6) = TmpCmmandItem

        TmpCmmandItem = New MyCommandItem
        TmpCmmandItem.Index = 7
        TmpCmmandItem.DisplayName = "Display Logo"
        TmpCmmandItem.Switch = "//Logo"
        TmpCmmandItem.ExclusiveList = "//Nologo-"
        TmpCmmandItem.InputControlType = InputControlTypeEnum.CheckBox
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = 9
        InitializeCscriptData.Item(7) = TmpCmmandItem

        ' The second half of the //Logo pair; its ExclusiveList names //Logo.
        TmpCmmandItem = New MyCommandItem
        TmpCmmandItem.Index = 8
        TmpCmmandItem.DisplayName = "Prevent Logo"
        TmpCmmandItem.Switch = "//Nologo"
        TmpCmmandItem.ExclusiveList = "//Logo-"
        TmpCmmandItem.InputControlType = InputControlTypeEnum.CheckBox
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = 10
        InitializeCscriptData.Item(8) = TmpCmmandItem

        TmpCmmandItem = New MyCommandItem
        TmpCmmandItem.Index = 9
        TmpCmmandItem.DisplayName = "Save Current User's Options"
        TmpCmmandItem.Switch = "//S"
        TmpCmmandItem.InputControlType = InputControlTypeEnum.CheckBox
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = 11
        InitializeCscriptData.Item(9) = TmpCmmandItem

        ' Timeout is a free text box, and this code applies no numeric check to it.
        TmpCmmandItem = New MyCommandItem
        TmpCmmandItem.Index = 10
        TmpCmmandItem.DisplayName = "Timeout (seconds)"
        TmpCmmandItem.Switch = "//T:"
        TmpCmmandItem.InputControlType = InputControlTypeEnum.TextBox
        TmpCmmandItem.ConcatenateTextValueToPrevText = True
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = 12
        InitializeCscriptData.Item(10) = TmpCmmandItem

        TmpCmmandItem = New MyCommandItem
        TmpCmmandItem.Index = 11
        TmpCmmandItem.DisplayName = "Execute In Debugger"
        TmpCmmandItem.Switch = "//X"
        TmpCmmandItem.InputControlType = InputControlTypeEnum.CheckBox
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = 13
        InitializeCscriptData.Item(11) = TmpCmmandItem

        TmpCmmandItem = New MyCommandItem
        TmpCmmandItem.Index = 12
        TmpCmmandItem.DisplayName = "Use Unicode For Redirected I/O"
        TmpCmmandItem.Switch = "//U"
        TmpCmmandItem.InputControlType = InputControlTypeEnum.CheckBox
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = 14
        InitializeCscriptData.Item(12) = TmpCmmandItem

        TmpCmmandItem = New MyCommandItem
        TmpCmmandItem.Index = 13
        ' Arguments sets no Switch and is not required. Its text sits at position 15, after every
        ' switch and before Help.
        TmpCmmandItem.DisplayName = "Arguments"
        TmpCmmandItem.InputControlType = InputControlTypeEnum.TextBox
        TmpCmmandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TmpCmmandItem.SyntaxPosition = 15
        InitializeCscriptData.Item(13) = TmpCmmandItem

        ' Help takes the last slot and the highest position, as in every BootCFG child list, and
        ' carries the same flags.
        TmpCmmandItem = New MyCommandItem
        TmpCmmandItem.Index = 14
        TmpCmmandItem.DisplayName = "Help"
        TmpCmmandItem.Switch = "/?"
        TmpCmmandItem.ExecuteOnDBLClick = True
        TmpCmmandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        TmpCmmandItem.IsHelpItem = True
        TmpCmmandItem.SyntaxPosition = 16
        InitializeCscriptData.Item(14) = TmpCmmandItem

    End Function
End Module
#End Region
