''' <summary>
''' Builds the item collection that describes one command's syntax and input controls: a shared
''' machine item, a required Class value chosen from or typed into a combo box of device classes, a
''' required ID(s) text box, a required Sub-Commands text box, and a help item. Items are appended
''' one at a time by growing the Item array and advancing a running index, so each item's Index
''' matches its array slot, 0 through 4. Class and ID(s) refer to each other through their
''' dependency policy strings. The collection's Count is written only after the last item is stored.
''' </summary>
Module DeviceConsole_SetHardwareID
    ''' <summary>
    ''' Creates a fresh collection on every call and fills it in a fixed order. The order matters
    ''' because the running index gives each item both its Index and its array slot.
    ''' </summary>
    Function InitializeDeviceConsoleSetHardwareIDData() As MyCommandItemCollection
        Dim icdo As New MyCommandItemCollection
        With icdo
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies outside the 0 to 4 range of items filled below, so the collection starts
            ' with no item selected.
            .CurrentlySelectedItemIndex = -1
            Dim DevconParam As MyCommandItem
            ' Holds the index of the last stored item. Starting at -1 means each "itemCount += 1"
            ' yields the next free slot, so the first item gets 0. The final value also gives the
            ' collection's Count.
            Dim itemCount As Integer = -1
            ' Syntax positions for the items built here start after 4. Class gets 5, ID(s) gets 6
            ' and Sub-Commands gets 7. The machine item takes no position from this counter.
            Dim SyntaxSeq As Integer = 4
            '1 - Machine
            itemCount += 1
            ' ReDim Preserve grows the array to itemCount + 1 slots and keeps the earlier items.
            ' The same step comes before every item below. Without it, assigning to the new slot
            ' would fall outside the array bounds and throw.
            ReDim Preserve .Item(itemCount)
            .Item(itemCount) = InitializeDevconMachineSharedSwitchData()
            ' The machine item comes from a separate initializer, so its Index is set here
            ' afterwards to match slot 0 of this collection.
            .Item(itemCount).Index = itemCount
            'Class
            DevconParam = InitializeMyCommandItem()
            ' Class becomes item 1, at syntax position 5.
            itemCount += 1
            SyntaxSeq += 1
            DevconParam.Index = itemCount
            DevconParam.DisplayName = "Class"
            ' This policy names the ID(s) item, and the ID(s) policy names "=", which is this
            ' item's Switch. Both strings share the same suffix, so the two required entries are
            ' tied to each other.
            DevconParam.DependencyPolicies = "ID(s)^14~13"
            DevconParam.Switch = "="
            DevconParam.IsRequired = True
            DevconParam.InputControlType = InputControlTypeEnum.TextAndComboBox
            DevconParam.ConcatenateTextValueToPrevText = True
            DevconParam.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            DevconParam.SyntaxPosition = SyntaxSeq
            ' Holds the index of the last combo entry and is -1 before the first. Each entry below
            ' repeats the same four steps: increment, grow with ReDim Preserve, set the
            ' DisplayName shown to the user, then set the Switch text. The list has 47 entries, so
            ' c ends at 46.
            Dim c As Integer = -1
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            ' The entries are stored in the order written here, so each one's array position
            ' follows this sequence. An entry inserted in the middle shifts the positions of every
            ' entry after it.
            DevconParam.ComboBoxItems.Item(c).DisplayName = "61883 Device Class"
            DevconParam.ComboBoxItems.Item(c).Switch = "61883"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "AVC Device Class"
            DevconParam.ComboBoxItems.Item(c).Switch = "avc"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Batteries"
            DevconParam.ComboBoxItems.Item(c).Switch = "battery"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Computer"
            DevconParam.ComboBoxItems.Item(c).Switch = "computer"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Disk drives"
            DevconParam.ComboBoxItems.Item(c).Switch = "diskdrive"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Display adapters"
            DevconParam.ComboBoxItems.Item(c).Switch = "display"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "DVD/CD-ROM drives"
            DevconParam.ComboBoxItems.Item(c).Switch = "cdrom"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Floppy disk controllers"
            DevconParam.ComboBoxItems.Item(c).Switch = "fdc"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Floppy disk drives"
            DevconParam.ComboBoxItems.Item(c).Switch = "floppydisk"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Human Interface Devices"
            DevconParam.ComboBoxItems.Item(c).Switch = "HIDClass"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "IDE ATA/ATAPI controllers"
            DevconParam.ComboBoxItems.Item(c).Switch = "hdc"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "IEEE 1284.4 compatible printers"
            DevconParam.ComboBoxItems.Item(c).Switch = "dot4print"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "IEEE 1284.4 devices"
            DevconParam.ComboBoxItems.Item(c).Switch = "dot4"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "IEEE 1394 and SCSI printers"
            DevconParam.ComboBoxItems.Item(c).Switch = "pnpprinters"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "IEEE 1394 Bus host controllers"
            DevconParam.ComboBoxItems.Item(c).Switch = "1394"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "IEEE 1394 IP Network Enumerator"
            DevconParam.ComboBoxItems.Item(c).Switch = "enum1394"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Imaging devices"
            DevconParam.ComboBoxItems.Item(c).Switch = "image"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Keyboards"
            DevconParam.ComboBoxItems.Item(c).Switch = "keyboard"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Medium Changers"
            DevconParam.ComboBoxItems.Item(c).Switch = "mediumchanger"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Modems"
            DevconParam.ComboBoxItems.Item(c).Switch = "modem"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Monitors"
            DevconParam.ComboBoxItems.Item(c).Switch = "monitor"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Mice and other pointing devices"
            DevconParam.ComboBoxItems.Item(c).Switch = "mouse"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Multifunction adapters"
            DevconParam.ComboBoxItems.Item(c).Switch = "multifunction"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Multi-port serial adapters"
            DevconParam.ComboBoxItems.Item(c).Switch = "multiportserial"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Network adapters"
            DevconParam.ComboBoxItems.Item(c).Switch = "net"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Network Client"
            DevconParam.ComboBoxItems.Item(c).Switch = "netclient"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Network Service"
            DevconParam.ComboBoxItems.Item(c).Switch = "netservice"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Network Protocol"
            DevconParam.ComboBoxItems.Item(c).Switch = "nettrans"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Non-Plug and Play Drivers"
            DevconParam.ComboBoxItems.Item(c).Switch = "legacydriver"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Other devices"
            DevconParam.ComboBoxItems.Item(c).Switch = "unknown"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Personal identification devices"
            DevconParam.ComboBoxItems.Item(c).Switch = "biometric"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "PCMCIA adapters"
            DevconParam.ComboBoxItems.Item(c).Switch = "pcmcia"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "PCMCIA and Flash memory devices"
            DevconParam.ComboBoxItems.Item(c).Switch = "mtd"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Ports (COM & LPT)"
            DevconParam.ComboBoxItems.Item(c).Switch = "ports"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Processors"
            DevconParam.ComboBoxItems.Item(c).Switch = "processor"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Printers"
            DevconParam.ComboBoxItems.Item(c).Switch = "printer"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "SBP2 IEEE 1394 Devices"
            DevconParam.ComboBoxItems.Item(c).Switch = "sbp2"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Security Accelerators"
            ' This value contains a space and is stored exactly as written, unlike the single-word
            ' values around it.
            DevconParam.ComboBoxItems.Item(c).Switch = "security accelerator"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "SCSI and RAID controllers"
            DevconParam.ComboBoxItems.Item(c).Switch = "scsiadapter"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Smart card readers"
            DevconParam.ComboBoxItems.Item(c).Switch = "smartcardreader"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "System devices"
            DevconParam.ComboBoxItems.Item(c).Switch = "system"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Sound, video and game controllers"
            DevconParam.ComboBoxItems.Item(c).Switch = "media"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Storage volume shadow copies"
            DevconParam.ComboBoxItems.Item(c).Switch = "volumesnapshot"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Storage volumes"
            DevconParam.ComboBoxItems.Item(c).Switch = "volume"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Tape drives"
            DevconParam.ComboBoxItems.Item(c).Switch = "tapedrive"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Universal Serial Bus controllers"
            DevconParam.ComboBoxItems.Item(c).Switch = "usb"
            c += 1
            ReDim Preserve DevconParam.ComboBoxItems.Item(c)
            DevconParam.ComboBoxItems.Item(c).DisplayName = "Windows CE USB Devices"
            DevconParam.ComboBoxItems.Item(c).Switch = "wceusbs"
            ' Count is set by hand rather than read from the array, so it must equal c + 1, which
            ' is 47 here. An entry added after this line would be stored but left out of Count.
            DevconParam.ComboBoxItems.Count = c + 1
            ' Class is stored in slot 1 only after its combo list is complete, so the stored item
            ' already holds every entry and the final Count.
            ReDim Preserve .Item(itemCount)
            .Item(itemCount) = DevconParam
            'ID(s)
            DevconParam = InitializeMyCommandItem()
            ' ID(s) becomes item 2, at syntax position 6. It has no Switch and no combo list, only
            ' a text box.
            itemCount += 1
            SyntaxSeq += 1
            DevconParam.Index = itemCount
            DevconParam.DisplayName = "ID(s)"
            ' The "=" in this policy is the Class item's Switch. It mirrors the "ID(s)" reference
            ' in the Class policy, so renaming either item's Switch or DisplayName means editing
            ' both strings.
            DevconParam.DependencyPolicies = "=^14~13"
            DevconParam.IsRequired = True
            DevconParam.InputControlType = InputControlTypeEnum.TextBox
            DevconParam.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            DevconParam.SyntaxPosition = SyntaxSeq
            ReDim Preserve .Item(itemCount)
            .Item(itemCount) = DevconParam
            'Sub-Commands
            DevconParam = InitializeMyCommandItem()
            ' Sub-Commands becomes item 3, at syntax position 7.
            itemCount += 1
            SyntaxSeq += 1
            DevconParam.Index = itemCount
            DevconParam.DisplayName = "Sub-Commands"
            ' Unlike ID(s), this item carries its own switch text, ":=".
            DevconParam.Switch = ":="
            DevconParam.IsRequired = True
            DevconParam.InputControlType = InputControlTypeEnum.TextBox
            DevconParam.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            DevconParam.SyntaxPosition = SyntaxSeq
            ReDim Preserve .Item(itemCount)
            .Item(itemCount) = DevconParam
            ' The help item is created with New rather than InitializeMyCommandItem. It therefore
            ' holds only the values set in this block plus the type's own defaults, not whatever
            ' that initializer would add.
            Dim CmdRtn As New MyCommandItem
            With CmdRtn
                itemCount += 1
                ' SyntaxSeq still advances, to 8, but the help item does not use that value.
                SyntaxSeq += 1
                ' The help item takes slot 4, the last one.
                .Index = itemCount
                .DisplayName = "Help"
                .Switch = "help"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Fixed at 2, so the help item comes before positions 5 to 7 of Class, ID(s) and
                ' Sub-Commands, however many items are added between them.
                .SyntaxPosition = 2
            End With
            ReDim Preserve .Item(itemCount)
            .Item(itemCount) = CmdRtn
            ' Set last, to itemCount + 1 = 5. An item appended after this line would be stored but
            ' not counted.
            .Count = itemCount + 1
        End With
        ' The machine, Class, ID(s), Sub-Commands and help items occupy slots 0 to 4, and each
        ' item's Index matches its slot.
        Return icdo
    End Function
End Module
