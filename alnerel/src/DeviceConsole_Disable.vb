''' <summary>
''' Builds the option data for one command as a collection of four items in a fixed order: the item
''' returned by InitializeDevconRebootSharedSwitchData in slot 0, a required "Class" combo box of
''' device classes, a required "ID(s)" text box, and a Help item. Each item is appended by growing
''' the Item array one slot with ReDim Preserve, then storing the item at the new slot. funcCounter
''' tracks the highest filled slot and iTemp the next syntax position, and the collection's Count is
''' set from funcCounter only after the last item is stored. The collection is marked as the end of
''' a branch and is set to not extract only the selected item's data.
''' </summary>
Module DeviceConsole_Disable
    Public Function InitializeDeviceConsoleDisableData() As MyCommandItemCollection
        ' The function's return variable is itself the collection being filled, so every field
        ' assignment below writes straight into what the caller receives.
        InitializeDeviceConsoleDisableData = Nothing

        InitializeDeviceConsoleDisableData.ExtractDataOfSelectedItemOnly = False
        InitializeDeviceConsoleDisableData.IsEndOfBranch = True

        InitializeDeviceConsoleDisableData.CurrentlySelectedItemIndex = -1 'redundant

        Dim TempCmdItem As MyCommandItem = Nothing

        ' funcCounter starts at -1 so that the first increment gives index 0, and after each
        ' append it equals the highest filled slot, which is why Count is later set to funcCounter
        ' + 1.
        Dim funcCounter As Integer = -1
        'syntax position
        Dim iTemp As Integer = 4

        ' Slot 0 is filled first, and iTemp is not advanced for it, so it stays at 4 until the
        ' Class item.
        funcCounter += 1
        ' ReDim Preserve resizes Item to an upper bound of funcCounter and keeps the entries
        ' already stored; here the bound is 0, giving exactly one slot.
        ReDim Preserve InitializeDeviceConsoleDisableData.Item(funcCounter)
        ' Slot 0 holds whatever InitializeDevconRebootSharedSwitchData returns, and that item's
        ' Index is then overwritten to match its slot.
        InitializeDeviceConsoleDisableData.Item(funcCounter) = InitializeDevconRebootSharedSwitchData()
        'to take care of unknown index, do not depend on loop variable!
        InitializeDeviceConsoleDisableData.Item(funcCounter).Index = funcCounter

        'Class=
        TempCmdItem = InitializeMyCommandItem()
        ' funcCounter becomes 1 and iTemp becomes 5, so Class is item 1 at syntax position 5.
        funcCounter += 1
        iTemp += 1
        TempCmdItem.Index = funcCounter
        TempCmdItem.DisplayName = "Class"
        ' This policy string names "ID(s)", the DisplayName of the next item. That item's policy
        ' names "=", this item's Switch, and both strings end with the same "^14~13".
        TempCmdItem.DependencyPolicies = "ID(s)^14~13"
        TempCmdItem.Switch = "="
        TempCmdItem.IsRequired = True
        TempCmdItem.InputControlType = InputControlTypeEnum.ComboBox
        TempCmdItem.ConcatenateTextValueToPrevText = True
        TempCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempCmdItem.SyntaxPosition = iTemp
        ' countERx indexes ComboBoxItems.Item the same way funcCounter indexes the collection. It
        ' starts at -1, and each entry below is one increment, one ReDim Preserve to add a slot,
        ' then the DisplayName and the Switch token paired with it.
        Dim countERx As Integer = -1
        countERx += 1
        ' The first ReDim gives ComboBoxItems.Item an upper bound of 0, so it holds one entry.
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "61883 Device Class"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "61883"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "AVC Device Class"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "avc"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Batteries"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "battery"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Computer"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "computer"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Disk drives"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "diskdrive"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Display adapters"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "display"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "DVD/CD-ROM drives"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "cdrom"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Floppy disk controllers"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "fdc"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Floppy disk drives"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "floppydisk"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Human Interface Devices"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "HIDClass"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "IDE ATA/ATAPI controllers"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "hdc"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "IEEE 1284.4 compatible printers"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "dot4print"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "IEEE 1284.4 devices"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "dot4"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "IEEE 1394 and SCSI printers"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "pnpprinters"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "IEEE 1394 Bus host controllers"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "1394"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "IEEE 1394 IP Network Enumerator"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "enum1394"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Imaging devices"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "image"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Keyboards"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "keyboard"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Medium Changers"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "mediumchanger"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Modems"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "modem"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        ' Entries keep the order they are added in, since nothing here sorts them; for example,
        ' Monitors comes before Mice.
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Monitors"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "monitor"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Mice and other pointing devices"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "mouse"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Multifunction adapters"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "multifunction"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Multi-port serial adapters"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "multiportserial"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Network adapters"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "net"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Network Client"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "netclient"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Network Service"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "netservice"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Network Protocol"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "nettrans"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Non-Plug and Play Drivers"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "legacydriver"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Other devices"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "unknown"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Personal identification devices"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "biometric"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "PCMCIA adapters"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "pcmcia"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "PCMCIA and Flash memory devices"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "mtd"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Ports (COM & LPT)"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "ports"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Processors"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "processor"
        ' Printers follows Processors for the same reason: the list is stored exactly in the order
        ' written.
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Printers"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "printer"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "SBP2 IEEE 1394 Devices"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "sbp2"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Security Accelerators"
        ' This is the only Switch value in the list that contains a space, and it is stored as a
        ' single string.
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "security accelerator"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "SCSI and RAID controllers"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "scsiadapter"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Smart card readers"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "smartcardreader"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "System devices"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "system"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Sound, video and game controllers"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "media"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Storage volume shadow copies"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "volumesnapshot"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Storage volumes"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "volume"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Tape drives"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "tapedrive"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Universal Serial Bus controllers"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "usb"
        countERx += 1
        ReDim Preserve TempCmdItem.ComboBoxItems.Item(countERx)
        TempCmdItem.ComboBoxItems.Item(countERx).DisplayName = "Windows CE USB Devices"
        TempCmdItem.ComboBoxItems.Item(countERx).Switch = "wceusbs"

        ' The list has 47 entries, so countERx ends at 46 and Count becomes 47. Count must be set
        ' after the last entry, and adding an entry anywhere above needs only another increment,
        ' ReDim and assignment pair before this line.
        TempCmdItem.ComboBoxItems.Count = countERx + 1

        ' funcCounter is 1 here, so the array grows to two slots and Class lands at index 1,
        ' matching the Index set on it.
        ReDim Preserve InitializeDeviceConsoleDisableData.Item(funcCounter)
        InitializeDeviceConsoleDisableData.Item(funcCounter) = TempCmdItem

        'ID(s)
        TempCmdItem = InitializeMyCommandItem()
        ' funcCounter becomes 2 and iTemp becomes 6, so ID(s) is item 2 at syntax position 6,
        ' right after Class.
        funcCounter += 1
        iTemp += 1
        TempCmdItem.Index = funcCounter
        TempCmdItem.DisplayName = "ID(s)"
        ' The "=" in this policy is the Switch of the Class item, mirroring the Class item's
        ' reference to "ID(s)".
        TempCmdItem.DependencyPolicies = "=^14~13"
        TempCmdItem.IsRequired = True
        ' No Switch or combo entries are set on this item; it is a plain text box that is required
        ' like Class.
        TempCmdItem.InputControlType = InputControlTypeEnum.TextBox
        TempCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempCmdItem.SyntaxPosition = iTemp
        ReDim Preserve InitializeDeviceConsoleDisableData.Item(funcCounter)
        InitializeDeviceConsoleDisableData.Item(funcCounter) = TempCmdItem

        'Help
        Dim TempCmdItemHelp As New MyCommandItem
        ' Help is created with New rather than InitializeMyCommandItem, so it starts from
        ' MyCommandItem's own defaults rather than from anything that helper sets. funcCounter
        ' becomes 3, making Help the last slot.
        funcCounter += 1
        ' iTemp is advanced to 7 here, but the Help item does not take its syntax position from
        ' it.
        iTemp += 1
        TempCmdItemHelp.Index = funcCounter
        TempCmdItemHelp.DisplayName = "Help"
        TempCmdItemHelp.Switch = "help"
        TempCmdItemHelp.ExecuteOnDBLClick = True
        TempCmdItemHelp.PermanentBgColor = globalHelpItemBackgroundColoR_
        TempCmdItemHelp.IsHelpItem = True
        ' Help takes the fixed syntax position 2, ahead of the 5 and 6 given to Class and ID(s).
        TempCmdItemHelp.SyntaxPosition = 2
        ' This last ReDim leaves the Item array with an upper bound of 3, which is one slot for
        ' each of the four items.
        ReDim Preserve InitializeDeviceConsoleDisableData.Item(funcCounter)
        InitializeDeviceConsoleDisableData.Item(funcCounter) = TempCmdItemHelp

        ' With funcCounter at 3, Count is 4, covering slots 0 through 3, which matches the array's
        ' size after the last ReDim Preserve.
        InitializeDeviceConsoleDisableData.Count = funcCounter + 1

        InitializeDeviceConsoleDisableData = InitializeDeviceConsoleDisableData

    End Function

End Module
