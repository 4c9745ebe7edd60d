''' <summary>
''' Builds the command items that describe a class filter command of the device console: the shared
''' reboot and machine switches, a required combo box of device classes, a required Upper/Lower
''' choice, a SubCommands check box and a Help item. Items are appended one at a time to the
''' collection's Item array. Each append grows the array with ReDim Preserve to the running index,
''' so an item's array position and its Index field stay equal. A separate counter gives the class,
''' Upper/Lower and SubCommands items syntax positions 5, 6 and 7, while the help item takes a fixed
''' position of 2. The collection's Count is set only at the very end, once all six items are in
''' place.
''' </summary>
Module DeviceConsole_ClassFilter
    ''' <summary>
    ''' The function name serves as the result variable throughout, so every field set below lands
    ''' in the returned collection. Callers receive Item(0) to Item(5) and a Count of 6.
    ''' </summary>
    Public Function InitializeDeviceConsoleClassFilterData() As MyCommandItemCollection
        ' Starts from a default value, so any collection field not set below keeps its default.
        InitializeDeviceConsoleClassFilterData = Nothing
        InitializeDeviceConsoleClassFilterData.ExtractDataOfSelectedItemOnly = False
        InitializeDeviceConsoleClassFilterData.IsEndOfBranch = True
        ' -1 lies below index 0 of the first item, so no item counts as selected when the
        ' collection is first built.
        InitializeDeviceConsoleClassFilterData.CurrentlySelectedItemIndex = -1
        '===================================================================
        Dim Item As MyCommandItem = Nothing, iIndex As Integer = -1
        ' Each of the class, Upper/Lower and SubCommands items bumps this counter before using it,
        ' which gives them positions 5, 6 and 7. None of them takes 4 or lower.
        Dim iSyntaxPos As Integer = 4
        '===================================================================
        '===================================================================
        'Add the shared reboot switch of the device console
        '===================================================================
        iIndex += 1
        ' ReDim Preserve grows the array to exactly iIndex + 1 elements while keeping the items
        ' already added. Without Preserve, every earlier item would be lost.
        ReDim Preserve InitializeDeviceConsoleClassFilterData.Item(iIndex)
        ' The item returned by the shared initializer is stored as it is; only its Index is
        ' overwritten on the next line.
        InitializeDeviceConsoleClassFilterData.Item(iIndex) = InitializeDevconRebootSharedSwitchData()
        ' Overwrites whatever Index the shared initializer set, so the field matches this item's
        ' slot: 0 for the reboot switch and 1 for the machine switch below.
        InitializeDeviceConsoleClassFilterData.Item(iIndex).Index = iIndex
        '===================================================================
        'Add the shared machine switch of the device console
        '===================================================================
        iIndex += 1
        ReDim Preserve InitializeDeviceConsoleClassFilterData.Item(iIndex)
        ' Same pattern as the reboot switch, landing at slot 1.
        InitializeDeviceConsoleClassFilterData.Item(iIndex) = InitializeDevconMachineSharedSwitchData()
        InitializeDeviceConsoleClassFilterData.Item(iIndex).Index = iIndex
        '======================================================================================
        'Create the device class item of the class filter command
        '======================================================================================
        Item = InitializeMyCommandItem()
        ' Index 2, right after the two shared switches at 0 and 1.
        iIndex += 1
        ' Incremented from 4, so the class item takes syntax position 5.
        iSyntaxPos += 1
        Item.Index = iIndex
        Item.DisplayName = "Class"
        ' Required, with a combo box as its only input, so one of the classes listed below must be
        ' picked.
        Item.IsRequired = True
        Item.InputControlType = InputControlTypeEnum.ComboBox
        ' globalItemGroup_1_BackgroundColoR_ is shared with the Upper/Lower and SubCommands items,
        ' so all three of this command's own items get one background colour, while the help item
        ' uses its own.
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = iSyntaxPos
        '=============================================
        Dim iComboCount As Integer = -1
        '=============================================
        iComboCount += 1
        ' Each entry grows the combo array by one while keeping earlier entries; the pattern
        ' repeats for all 47 classes.
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "61883 Device Class"
        ' Switch holds the short class value paired with the readable DisplayName; for "61883
        ' Device Class" that value is 61883.
        Item.ComboBoxItems.Item(iComboCount).Switch = "61883"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "AVC Device Class"
        Item.ComboBoxItems.Item(iComboCount).Switch = "avc"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Batteries"
        Item.ComboBoxItems.Item(iComboCount).Switch = "battery"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Computer"
        Item.ComboBoxItems.Item(iComboCount).Switch = "computer"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Disk drives"
        Item.ComboBoxItems.Item(iComboCount).Switch = "diskdrive"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Display adapters"
        Item.ComboBoxItems.Item(iComboCount).Switch = "display"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "DVD/CD-ROM drives"
        Item.ComboBoxItems.Item(iComboCount).Switch = "cdrom"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Floppy disk controllers"
        Item.ComboBoxItems.Item(iComboCount).Switch = "fdc"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Floppy disk drives"
        Item.ComboBoxItems.Item(iComboCount).Switch = "floppydisk"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Human Interface Devices"
        Item.ComboBoxItems.Item(iComboCount).Switch = "HIDClass"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "IDE ATA/ATAPI controllers"
        Item.ComboBoxItems.Item(iComboCount).Switch = "hdc"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "IEEE 1284.4 compatible printers"
        Item.ComboBoxItems.Item(iComboCount).Switch = "dot4print"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "IEEE 1284.4 devices"
        Item.ComboBoxItems.Item(iComboCount).Switch = "dot4"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "IEEE 1394 and SCSI printers"
        Item.ComboBoxItems.Item(iComboCount).Switch = "pnpprinters"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "IEEE 1394 Bus host controllers"
        Item.ComboBoxItems.Item(iComboCount).Switch = "1394"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "IEEE 1394 IP Network Enumerator"
        Item.ComboBoxItems.Item(iComboCount).Switch = "enum1394"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Imaging devices"
        Item.ComboBoxItems.Item(iComboCount).Switch = "image"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Keyboards"
        Item.ComboBoxItems.Item(iComboCount).Switch = "keyboard"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Medium Changers"
        Item.ComboBoxItems.Item(iComboCount).Switch = "mediumchanger"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Modems"
        Item.ComboBoxItems.Item(iComboCount).Switch = "modem"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Monitors"
        Item.ComboBoxItems.Item(iComboCount).Switch = "monitor"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Mice and other pointing devices"
        Item.ComboBoxItems.Item(iComboCount).Switch = "mouse"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Multifunction adapters"
        Item.ComboBoxItems.Item(iComboCount).Switch = "multifunction"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Multi-port serial adapters"
        Item.ComboBoxItems.Item(iComboCount).Switch = "multiportserial"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Network adapters"
        Item.ComboBoxItems.Item(iComboCount).Switch = "net"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Network Client"
        Item.ComboBoxItems.Item(iComboCount).Switch = "netclient"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Network Service"
        Item.ComboBoxItems.Item(iComboCount).Switch = "netservice"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Network Protocol"
        Item.ComboBoxItems.Item(iComboCount).Switch = "nettrans"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Non-Plug and Play Drivers"
        Item.ComboBoxItems.Item(iComboCount).Switch = "legacydriver"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Other devices"
        Item.ComboBoxItems.Item(iComboCount).Switch = "unknown"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Personal identification devices"
        Item.ComboBoxItems.Item(iComboCount).Switch = "biometric"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "PCMCIA adapters"
        Item.ComboBoxItems.Item(iComboCount).Switch = "pcmcia"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "PCMCIA and Flash memory devices"
        Item.ComboBoxItems.Item(iComboCount).Switch = "mtd"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Ports (COM & LPT)"
        Item.ComboBoxItems.Item(iComboCount).Switch = "ports"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Processors"
        Item.ComboBoxItems.Item(iComboCount).Switch = "processor"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Printers"
        Item.ComboBoxItems.Item(iComboCount).Switch = "printer"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "SBP2 IEEE 1394 Devices"
        Item.ComboBoxItems.Item(iComboCount).Switch = "sbp2"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Security Accelerators"
        ' This is the only switch value in the list with an embedded space.
        Item.ComboBoxItems.Item(iComboCount).Switch = "security accelerator"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "SCSI and RAID controllers"
        Item.ComboBoxItems.Item(iComboCount).Switch = "scsiadapter"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Smart card readers"
        Item.ComboBoxItems.Item(iComboCount).Switch = "smartcardreader"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "System devices"
        Item.ComboBoxItems.Item(iComboCount).Switch = "system"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Sound, video and game controllers"
        Item.ComboBoxItems.Item(iComboCount).Switch = "media"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Storage volume shadow copies"
        Item.ComboBoxItems.Item(iComboCount).Switch = "volumesnapshot"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Storage volumes"
        Item.ComboBoxItems.Item(iComboCount).Switch = "volume"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Tape drives"
        Item.ComboBoxItems.Item(iComboCount).Switch = "tapedrive"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Universal Serial Bus controllers"
        Item.ComboBoxItems.Item(iComboCount).Switch = "usb"
        iComboCount += 1
        ReDim Preserve Item.ComboBoxItems.Item(iComboCount)
        Item.ComboBoxItems.Item(iComboCount).DisplayName = "Windows CE USB Devices"
        Item.ComboBoxItems.Item(iComboCount).Switch = "wceusbs"
        ' Count is kept separately from the array, so it is set from the final counter: the last
        ' entry sits at 46, giving a Count of 47. This line must stay after the last entry so that
        ' Count keeps equal to the array length when classes are added or removed.
        Item.ComboBoxItems.Count = iComboCount + 1
        '=============================================
        ReDim Preserve InitializeDeviceConsoleClassFilterData.Item(iIndex)
        InitializeDeviceConsoleClassFilterData.Item(iIndex) = Item
        '===================================================================
        '===================================================================
        'My command item group #1: Create the choice between the upper and the lower class filters
        '===================================================================
        Item = InitializeMyCommandItem()
        ' Index 3; together with syntax position 6 on the next line, this places the choice right
        ' after the class item.
        iIndex += 1
        iSyntaxPos += 1
        Item.Index = iIndex
        Item.DisplayName = "Upper | Lower"
        ' Count is set to 2 before the array is sized, and the two must agree, since the array
        ' below holds exactly indices 0 and 1.
        Item.ComboBoxItems.Count = 2
        ' ReDim without Preserve discards any earlier contents of the combo array and leaves
        ' exactly two elements, which are filled in just below.
        ReDim Item.ComboBoxItems.Item(1)
        Item.ComboBoxItems.Item(0).DisplayName = "Upper"
        Item.ComboBoxItems.Item(0).Switch = "upper"
        Item.ComboBoxItems.Item(1).DisplayName = "Lower"
        Item.ComboBoxItems.Item(1).Switch = "lower"
        Item.IsRequired = True
        Item.InputControlType = InputControlTypeEnum.ComboBox
        ' This is the only item in the collection with this flag set.
        Item.ForceTextValueColorToSwitchColor = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = iSyntaxPos
        '=============================================
        ReDim Preserve InitializeDeviceConsoleClassFilterData.Item(iIndex)
        InitializeDeviceConsoleClassFilterData.Item(iIndex) = Item
        '===================================================================
        '===================================================================
        'My command item group #2: Create the subcommands item of the class filter command
        '===================================================================
        Item = InitializeMyCommandItem()
        iIndex += 1
        iSyntaxPos += 1
        Item.Index = iIndex
        Item.DisplayName = "SubCommands"
        ' A check box with no Switch of its own. Unlike the two combo items before it, it is not
        ' marked required, and it takes index 4 and syntax position 7.
        Item.InputControlType = InputControlTypeEnum.CheckBox
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = iSyntaxPos
        '=============================================
        ReDim Preserve InitializeDeviceConsoleClassFilterData.Item(iIndex)
        InitializeDeviceConsoleClassFilterData.Item(iIndex) = Item
        '======================================================================================
        '======================================================================================
        'SUBCOMMANDS: Create the help item of the device console
        '======================================================================================
        Dim HelpRelatedSubCommandItem As MyCommandItem = Nothing
        iIndex += 1
        iSyntaxPos += 1
        ' Index 5, the last slot, so the help item sits after SubCommands in the array.
        HelpRelatedSubCommandItem.Index = iIndex
        HelpRelatedSubCommandItem.DisplayName = "Help"
        ' Unlike the class and Upper/Lower items, this item carries its switch value directly
        ' rather than through combo entries.
        HelpRelatedSubCommandItem.Switch = "help"
        HelpRelatedSubCommandItem.ExecuteOnDBLClick = True
        HelpRelatedSubCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpRelatedSubCommandItem.IsHelpItem = True
        ' Uses a fixed position of 2 instead of the running counter. In syntax order the help item
        ' therefore comes before the class, Upper/Lower and SubCommands items (5, 6, 7), even
        ' though it is last in the array.
        HelpRelatedSubCommandItem.SyntaxPosition = 2
        '=============================================
        ReDim Preserve InitializeDeviceConsoleClassFilterData.Item(iIndex)
        InitializeDeviceConsoleClassFilterData.Item(iIndex) = HelpRelatedSubCommandItem
        '======================================================================================
        InitializeDeviceConsoleClassFilterData.Count = iIndex + 1
    End Function
End Module
