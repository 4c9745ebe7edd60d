''' <summary>
''' Builds the option data for a device find command and returns it as a MyCommandItemCollection.
''' The single function fills the collection's Item array one slot at a time: a switch item taken
''' from InitializeDevconMachineSharedSwitchData, a Class item with 47 combo entries that each pair
''' a label with a class token, a free-text ID(s) item, and a Help item. Two counters move together.
''' Index picks the array slot, and syntaxPos supplies the SyntaxPosition of the Class and ID(s)
''' items, so each counter must be bumped before it is used. Count is written last, from the final
''' Index.
''' </summary>
Module DeviceConsole_Find
    ''' <summary>
    ''' Builds the option list for the find command, in slot order: the shared machine switch, a
    ''' required Class picker, a required ID(s) text entry, and Help.
    ''' </summary>
    Public Function InitializeDeviceConsoleFindData() As MyCommandItemCollection
        ' Each call creates a fresh collection here. Each ReDim Preserve below sets the Item
        ' array's upper bound to the slot about to be filled.
        Dim DeviceConsoleFindData As New MyCommandItemCollection
        ' Until the matching End With, a leading dot means this collection. The exception is
        ' inside the nested With itmGroup and With cmditm blocks, where a leading dot means that
        ' item instead.
        With DeviceConsoleFindData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 means no item starts selected.
            .CurrentlySelectedItemIndex = -1

            Dim itmGroup As New MyCommandItem
            ' Index starts at -1 and is bumped before each ReDim Preserve, so each item lands in
            ' the next free slot: shared switch 0, Class 1, ID(s) 2, Help 3.
            Dim Index As Integer = -1
            ' Starts at 4 and is bumped before each use, so Class gets position 5 and ID(s) gets
            ' 6. The shared switch item's position is not set here.
            Dim syntaxPos As Integer = 4

            Index = Index + 1
            ReDim Preserve .Item(Index)
            ' Everything about this item except its Index comes from the helper unchanged. To
            ' change this switch, edit the helper, not this function.
            .Item(Index) = InitializeDevconMachineSharedSwitchData()
            ' The shared item arrives with its own Index. Overwriting it keeps Index equal to the
            ' slot it occupies, which is 0 here.
            .Item(Index).Index = Index

            ' A fresh item for each group, so settings made on the previous item do not carry into
            ' this one.
            itmGroup = Functions.InitializeMyCommandItem
            ' Index becomes 1 and syntaxPos becomes 5 for the Class item.
            Index = Index + 1
            syntaxPos = syntaxPos + 1
            With itmGroup
                .Index = Index
                .DisplayName = "Class"
                ' The policy text starts with "ID(s)", which is the DisplayName of the next item.
                ' That item's policy starts with "=", which is this item's Switch. So the two
                ' items point at each other by text. If either the DisplayName or the Switch is
                ' renamed, the other item's policy string must be edited to match.
                .DependencyPolicies = "ID(s)^14~13"
                .Switch = "="
                .IsRequired = True
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .ConcatenateTextValueToPrevText = True
                ' Class and ID(s) share this background colour. Help uses a separate global
                ' colour.
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' This is 5 here. ID(s) gets 6, and Help has a fixed 2, so Help holds the smallest
                ' SyntaxPosition of the three.
                .SyntaxPosition = syntaxPos

                ' Starting at -1 makes the first increment give slot 0.
                Dim cbIndex As Integer = -1

                ' Every entry repeats the same three steps: bump cbIndex, grow the array by one
                ' with ReDim Preserve so earlier entries survive, then fill the new slot. Skipping
                ' the increment would overwrite the previous entry.
                cbIndex = cbIndex + 1
                ' itmGroup.ComboBoxItems and the .ComboBoxItems used on the Count line both reach
                ' the same list through itmGroup. The entries added here and the Count set later
                ' therefore describe one array.
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                ' DisplayName is the label. Switch holds the class token the entry supplies; for
                ' example, "Batteries" supplies "battery".
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "61883 Device Class"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "61883"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "AVC Device Class"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "avc"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Batteries"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "battery"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Computer"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "computer"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Disk drives"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "diskdrive"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Display adapters"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "display"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "DVD/CD-ROM drives"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "cdrom"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Floppy disk controllers"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "fdc"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Floppy disk drives"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "floppydisk"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Human Interface Devices"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "HIDClass"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "IDE ATA/ATAPI controllers"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "hdc"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "IEEE 1284.4 compatible printers"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "dot4print"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "IEEE 1284.4 devices"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "dot4"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "IEEE 1394 and SCSI printers"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "pnpprinters"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "IEEE 1394 Bus host controllers"
                ' Class tokens are plain strings, so a value that begins with digits, like this
                ' one and "61883", needs no special handling here.
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "1394"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "IEEE 1394 IP Network Enumerator"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "enum1394"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Imaging devices"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "image"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Keyboards"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "keyboard"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Medium Changers"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "mediumchanger"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Modems"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "modem"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Monitors"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "monitor"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Mice and other pointing devices"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "mouse"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Multifunction adapters"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "multifunction"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Multi-port serial adapters"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "multiportserial"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Network adapters"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "net"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Network Client"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "netclient"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Network Service"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "netservice"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Network Protocol"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "nettrans"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Non-Plug and Play Drivers"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "legacydriver"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Other devices"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "unknown"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Personal identification devices"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "biometric"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "PCMCIA adapters"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "pcmcia"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "PCMCIA and Flash memory devices"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "mtd"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Ports (COM & LPT)"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "ports"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Processors"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "processor"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Printers"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "printer"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "SBP2 IEEE 1394 Devices"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "sbp2"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Security Accelerators"
                ' This is the only Switch value in the list that holds a space. It is stored
                ' exactly as written.
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "security accelerator"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "SCSI and RAID controllers"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "scsiadapter"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Smart card readers"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "smartcardreader"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "System devices"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "system"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Sound, video and game controllers"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "media"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Storage volume shadow copies"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "volumesnapshot"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Storage volumes"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "volume"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Tape drives"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "tapedrive"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Universal Serial Bus controllers"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "usb"

                cbIndex = cbIndex + 1
                ReDim Preserve itmGroup.ComboBoxItems.Item(cbIndex)
                ' To add a class, copy one four-line block (increment, ReDim Preserve,
                ' DisplayName, Switch) above the Count line. Nothing here sorts the array, so an
                ' entry's place is wherever it is inserted.
                itmGroup.ComboBoxItems.Item(cbIndex).DisplayName = "Windows CE USB Devices"
                itmGroup.ComboBoxItems.Item(cbIndex).Switch = "wceusbs"

                ' Set once, after the last entry. 47 entries leave cbIndex at 46, so Count is 47.
                ' An entry appended after this line would sit in the array but fall outside Count.
                .ComboBoxItems.Count = cbIndex + 1
            End With
            ' After End With, .Item refers to the collection again, not the combo list. So this
            ' grows the collection's array to slot 1 for the Class item.
            ReDim Preserve .Item(Index)
            ' The whole configured item, including its combo list, is stored in slot 1. Changes
            ' made to itmGroup after this line do not belong to the Class setup.
            .Item(Index) = itmGroup

            ' Reset again before ID(s). Without this, ID(s) would start with the Class item's
            ' Switch "=" and its 47 combo entries.
            itmGroup = Functions.InitializeMyCommandItem
            ' Index becomes 2 and syntaxPos becomes 6 for the ID(s) item.
            Index = Index + 1
            syntaxPos = syntaxPos + 1
            With itmGroup
                .Index = Index
                .DisplayName = "ID(s)"
                .DependencyPolicies = "=^14~13"
                .IsRequired = True
                ' Unlike Class, this is a plain TextBox with no combo entries. No Switch or
                ' ConcatenateTextValueToPrevText is set, so those values are whatever
                ' Functions.InitializeMyCommandItem left in the fresh item.
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPos
            End With
            ' The array grows to slot 2 before the store, the same as for the earlier items.
            ReDim Preserve .Item(Index)
            .Item(Index) = itmGroup

            ' This item is created with New rather than Functions.InitializeMyCommandItem. It
            ' starts from the type's own defaults plus the values set below, not from anything
            ' that helper sets.
            Dim cmditm As New MyCommandItem
            ' Index becomes 3 for Help. syntaxPos is still incremented, to 7, which keeps the
            ' counter pattern uniform even though Help does not read it.
            Index = Index + 1
            syntaxPos = syntaxPos + 1
            With cmditm
                .Index = Index
                .DisplayName = "Help"
                .Switch = "help"
                ' With ExecuteOnDBLClick and IsHelpItem set, Help differs from the other items in
                ' more than its label. To add another help-like entry, copy all three of Switch,
                ' ExecuteOnDBLClick and IsHelpItem.
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Fixed at 2 rather than taken from syntaxPos. Help keeps this position whatever
                ' items come before it, and the counter's value of 7 at this point plays no part.
                .SyntaxPosition = 2
            End With
            ' The array grows to slot 3, its final size for this command.
            ReDim Preserve .Item(Index)
            .Item(Index) = cmditm

            ' Count follows the last slot filled: Help at index 3 gives 4.
            .Count = Index + 1
        End With
        ' The caller receives four items in slots 0 to 3 with Count 4. Because the collection is
        ' built anew on each call, editing one returned collection does not change the next one
        ' this function returns.
        Return DeviceConsoleFindData
    End Function
End Module
