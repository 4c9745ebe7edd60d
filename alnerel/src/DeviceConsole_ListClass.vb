''' <summary>
''' Builds an option collection for picking a device class: its first item comes from
''' InitializeDevconMachineSharedSwitchData, its second is a required combo box of device classes,
''' and its last is a Help item. Each item is appended the same way: bump MyCntr, grow x.Item with
''' ReDim Preserve, store the item, and set its Index to that slot, so Index always equals array
''' position. The combo box is filled the same way with its own counter. Both Count fields are set
''' once at the end from the final counter, giving 3 items and 47 class choices.
''' </summary>
Module DeviceConsole_ListClass
    Public Function InitializeDeviceConsoleListClassData() As MyCommandItemCollection
        Dim x As New MyCommandItemCollection
        x.ExtractDataOfSelectedItemOnly = False
        x.IsEndOfBranch = True
        ' -1 lies below every valid slot, since slots start at 0, so the collection starts with no
        ' item selected.
        x.CurrentlySelectedItemIndex = -1

        ' Variables
        Dim CurrentDevconExeItem As MyCommandItem

        ' Machine = Shared Switch
        Dim Item_Machine_And_Name_Space As MyCommandItem
        ' MyCntr holds the index of the last item stored; it starts at -1 so the first increment
        ' yields slot 0, and after the final item Count is MyCntr + 1.
        Dim MyCntr As Integer = -1

        CurrentDevconExeItem = New MyCommandItem
        ' LogicalMap is a running syntax position; it starts at 4 and is raised by one per item
        ' added after the shared switch, so the Class(es) item receives 5.
        Dim LogicalMap As Integer = 4

        ' Machine
        MyCntr += 1
        ' ReDim Preserve to upper bound MyCntr keeps every earlier entry and adds exactly one
        ' slot; without Preserve the earlier items would be lost.
        ReDim Preserve x.Item(MyCntr)  ' Redim the array in 1 step
        x.Item(MyCntr) = InitializeDevconMachineSharedSwitchData()
        ' The shared item's Index is overwritten here, so whatever index its initializer set is
        ' replaced by its actual slot, 0.
        x.Item(MyCntr).Index = MyCntr

        ' Class(es)
        Item_Machine_And_Name_Space = InitializeMyCommandItem()
        ' Slot 1 is built in a local variable and copied into x.Item only after its combo list is
        ' complete, at the ReDim further down.
        MyCntr += 1
        LogicalMap += 1

        Item_Machine_And_Name_Space.Index = MyCntr
        With Item_Machine_And_Name_Space
            .DisplayName = "Class(es)"
            .IsRequired = True
            ' ComboBox input means the value comes from one of the ComboBoxItems entries below,
            ' and IsRequired marks this choice as mandatory.
            .InputControlType = InputControlTypeEnum.ComboBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Takes LogicalMap after its increment, i.e. 5.
            .SyntaxPosition = LogicalMap

            ' SubItemCntr mirrors MyCntr for the combo entries: -1 before the first, incremented
            ' before each ReDim, so entry n lands in slot n.
            Dim SubItemCntr As Integer = -1
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            ' Each entry pairs the label shown in the list with its Switch text; the fields are
            ' set through With on the array slot itself, right after ReDim made that slot exist.
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "61883 Device Class"
                .Switch = "61883"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "AVC Device Class"
                .Switch = "avc"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Batteries"
                .Switch = "battery"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Computer"
                .Switch = "computer"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Disk drives"
                .Switch = "diskdrive"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Display adapters"
                .Switch = "display"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "DVD/CD-ROM drives"
                .Switch = "cdrom"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Floppy disk controllers"
                .Switch = "fdc"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Floppy disk drives"
                .Switch = "floppydisk"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Human Interface Devices"
                ' Switch values are stored exactly as written, including the mixed case here; the
                ' array order is the order of these blocks, which is not strictly alphabetical by
                ' display name.
                .Switch = "HIDClass"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "IDE ATA/ATAPI controllers"
                .Switch = "hdc"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "IEEE 1284.4 compatible printers"
                .Switch = "dot4print"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "IEEE 1284.4 devices"
                .Switch = "dot4"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "IEEE 1394 and SCSI printers"
                .Switch = "pnpprinters"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "IEEE 1394 Bus host controllers"
                .Switch = "1394"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "IEEE 1394 IP Network Enumerator"
                .Switch = "enum1394"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Imaging devices"
                .Switch = "image"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Keyboards"
                .Switch = "keyboard"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Medium Changers"
                .Switch = "mediumchanger"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Modems"
                .Switch = "modem"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Monitors"
                .Switch = "monitor"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Mice and other pointing devices"
                .Switch = "mouse"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Multifunction adapters"
                .Switch = "multifunction"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Multi-port serial adapters"
                .Switch = "multiportserial"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Network adapters"
                .Switch = "net"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Network Client"
                .Switch = "netclient"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Network Service"
                .Switch = "netservice"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Network Protocol"
                .Switch = "nettrans"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Non-Plug and Play Drivers"
                .Switch = "legacydriver"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Other devices"
                .Switch = "unknown"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Personal identification devices"
                .Switch = "biometric"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "PCMCIA adapters"
                .Switch = "pcmcia"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "PCMCIA and Flash memory devices"
                .Switch = "mtd"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Ports (COM & LPT)"
                .Switch = "ports"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Processors"
                .Switch = "processor"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Printers"
                .Switch = "printer"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "SBP2 IEEE 1394 Devices"
                .Switch = "sbp2"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Security Accelerators"
                ' This Switch value contains a space and is stored as one string.
                .Switch = "security accelerator"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "SCSI and RAID controllers"
                .Switch = "scsiadapter"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Smart card readers"
                .Switch = "smartcardreader"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "System devices"
                .Switch = "system"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Sound, video and game controllers"
                .Switch = "media"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Storage volume shadow copies"
                .Switch = "volumesnapshot"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Storage volumes"
                .Switch = "volume"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Tape drives"
                .Switch = "tapedrive"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Universal Serial Bus controllers"
                .Switch = "usb"
            End With
            SubItemCntr += 1
            ReDim Preserve .ComboBoxItems.Item(SubItemCntr)
            With .ComboBoxItems.Item(SubItemCntr)
                .DisplayName = "Windows CE USB Devices"
                ' Last entry: SubItemCntr is 46 after this increment.
                .Switch = "wceusbs"
            End With
            ' Array length and Count are separate, so Count is set from the last index, 46 + 1 =
            ' 47, and must be updated by hand whenever an entry is added or removed.
            .ComboBoxItems.Count = SubItemCntr + 1

        End With  ' Devcon.ListClass
        ' Only now is x.Item grown to slot 1 and the finished Class(es) item stored, so x never
        ' holds this item before its list is filled.
        ReDim Preserve x.Item(MyCntr)
        x.Item(MyCntr) = Item_Machine_And_Name_Space

        ' Store the data for option "help"
        Item_Machine_And_Name_Space = New MyCommandItem
        ' Slot 2. Assigning a new item first means the Help settings start from a blank item
        ' rather than from the Class(es) values; unlike slot 1, it is made with New, not
        ' InitializeMyCommandItem.
        MyCntr += 1
        ' LogicalMap rises to 6 here, but the Help item below does not read it.
        LogicalMap += 1

        Item_Machine_And_Name_Space.Index = MyCntr
        With Item_Machine_And_Name_Space
            .DisplayName = "Help"
            .Switch = "help"
            ' Help runs on double-click and is flagged IsHelpItem, with its own background colour
            ' instead of the group colour used for Class(es).
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True

            ' SyntaxPosition is fixed at 2 rather than taken from LogicalMap, so adding items
            ' before Help will not shift it.
            .SyntaxPosition = 2
        End With
        ReDim Preserve x.Item(MyCntr)
        x.Item(MyCntr) = Item_Machine_And_Name_Space

        ' Count is MyCntr + 1 = 3: the shared machine item, Class(es) and Help.
        x.Count = MyCntr + 1

        Return x
    End Function

End Module
