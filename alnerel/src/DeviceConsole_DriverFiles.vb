' Builds and returns one MyCommandItemCollection that describes three input items: a required
' "Class" entry with a combo box of device class names, each paired with a short switch string, a
' required "ID(s)" text box, and a help item. Each item gets its Index from a shared counter and
' is added to the collection's array with ReDim Preserve, so the array grows by one slot per item.
' The Count fields are set separately, only after the last item is stored. Nothing is read from
' outside except InitializeMyCommandItem and the two background colour globals, so every call
' returns a fresh collection with the same contents.
Option Explicit On

Imports Microsoft
Imports System
Imports System.Diagnostics

Module DeviceConsole_DriverFiles

    ''' <summary>
    ''' Fills items in a fixed order: Class at index 0, ID(s) at index 1, Help at index 2. Any code
    ''' that reaches items by position depends on this order, so inserting an item in the middle
    ''' shifts the indices of every item after it.
    ''' </summary>
    Public Function InitializeDeviceConsoleDriverFilesData() As MyCommandItemCollection
        Dim NewCollection As New MyCommandItemCollection
        ' These three flags apply to the whole collection rather than to any one item, so they are
        ' set once before any item is built.
        NewCollection.ExtractDataOfSelectedItemOnly = False
        NewCollection.IsEndOfBranch = True
        ' The value -1 lies below every index handed out here, because indices start at 0, so no
        ' item starts out selected.
        NewCollection.CurrentlySelectedItemIndex = -1

        Dim NewItem As New MyCommandItem

        ' Starts at -1 because each item increments it before use, which gives indices 0, 1 and 2;
        ' the same value is used as the array bound in each ReDim Preserve.
        Dim MyCounter As Integer = -1
        ' Starts at 4 and is incremented before each item, so Class gets SyntaxPosition 5 and
        ' ID(s) gets 6.
        Dim SyntaxPositionCounter As Integer = 4

        ' The item comes from InitializeMyCommandItem, so any field not assigned below keeps
        ' whatever that helper gives it.
        NewItem = InitializeMyCommandItem()
        MyCounter += 1
        SyntaxPositionCounter += 1
        NewItem.Index = MyCounter
        NewItem.DisplayName = "Class"
        ' The policy text names "ID(s)", which is the DisplayName of the next item. The ID(s)
        ' item's policy begins with "=", which is this item's Switch, so the two entries refer to
        ' each other and must be changed together.
        NewItem.DependencyPolicies = "ID(s)^14~13"
        NewItem.Switch = "="
        NewItem.IsRequired = True
        NewItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Together with the TextAndComboBox control type, this flag decides how the value entered
        ' for this item is combined with the text before it. Its Switch "=" sits in front of that
        ' value.
        NewItem.ConcatenateTextValueToPrevText = True
        NewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        NewItem.SyntaxPosition = SyntaxPositionCounter
        ' Starts at -1 so that the first increment gives combo entry index 0. After the last entry
        ' it holds 46, because 47 entries are added.
        Dim cboItmCounter As Integer = -1
        cboItmCounter += 1
        ' Preserve keeps the entries already filled in while one new slot is added at
        ' cboItmCounter; without it, each ReDim would clear every earlier entry.
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        ' The DisplayName is the text shown in the list, and the Switch on the next line is the
        ' string that stands for that choice. Every entry below sets both fields in this same
        ' pattern.
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "61883 Device Class"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "61883"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "AVC Device Class"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "avc"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Batteries"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "battery"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Computer"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "computer"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Disk drives"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "diskdrive"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Display adapters"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "display"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "DVD/CD-ROM drives"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "cdrom"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Floppy disk controllers"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "fdc"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Floppy disk drives"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "floppydisk"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Human Interface Devices"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "HIDClass"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "IDE ATA/ATAPI controllers"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "hdc"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "IEEE 1284.4 compatible printers"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "dot4print"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "IEEE 1284.4 devices"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "dot4"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "IEEE 1394 and SCSI printers"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "pnpprinters"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "IEEE 1394 Bus host controllers"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "1394"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "IEEE 1394 IP Network Enumerator"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "enum1394"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Imaging devices"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "image"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Keyboards"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "keyboard"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Medium Changers"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "mediumchanger"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Modems"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "modem"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Monitors"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "monitor"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Mice and other pointing devices"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "mouse"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Multifunction adapters"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "multifunction"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Multi-port serial adapters"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "multiportserial"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Network adapters"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "net"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Network Client"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "netclient"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Network Service"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "netservice"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Network Protocol"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "nettrans"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Non-Plug and Play Drivers"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "legacydriver"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Other devices"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "unknown"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Personal identification devices"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "biometric"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "PCMCIA adapters"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "pcmcia"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "PCMCIA and Flash memory devices"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "mtd"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Ports (COM & LPT)"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "ports"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Processors"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "processor"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Printers"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "printer"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "SBP2 IEEE 1394 Devices"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "sbp2"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Security Accelerators"
        ' This Switch is the only one in the list that contains a space, and it is stored exactly
        ' as written.
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "security accelerator"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "SCSI and RAID controllers"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "scsiadapter"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Smart card readers"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "smartcardreader"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "System devices"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "system"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Sound, video and game controllers"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "media"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Storage volume shadow copies"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "volumesnapshot"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Storage volumes"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "volume"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Tape drives"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "tapedrive"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Universal Serial Bus controllers"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "usb"
        cboItmCounter += 1
        ReDim Preserve NewItem.ComboBoxItems.Item(cboItmCounter)
        NewItem.ComboBoxItems.Item(cboItmCounter).DisplayName = "Windows CE USB Devices"
        NewItem.ComboBoxItems.Item(cboItmCounter).Switch = "wceusbs"
        ' Count is not derived from the array, so it must equal the last index plus one: 46 + 1 =
        ' 47. Adding or removing an entry without keeping this line after the last one would put
        ' Count and the array out of step.
        NewItem.ComboBoxItems.Count = cboItmCounter + 1
        ' MyCounter is 0 here, so the array gets its first slot and the Class item is stored at
        ' index 0.
        ReDim Preserve NewCollection.Item(MyCounter)
        NewCollection.Item(MyCounter) = NewItem


        ' The same NewItem variable is pointed at a new object, and the Class item already stored
        ' in the collection keeps its own values.
        NewItem = InitializeMyCommandItem()
        MyCounter += 1
        SyntaxPositionCounter += 1
        NewItem.Index = MyCounter
        NewItem.DisplayName = "ID(s)"
        ' This item sets no Switch, so it keeps the value that InitializeMyCommandItem gives it.
        NewItem.DependencyPolicies = "=^14~13"
        NewItem.IsRequired = True
        NewItem.InputControlType = InputControlTypeEnum.TextBox
        NewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        NewItem.SyntaxPosition = SyntaxPositionCounter
        ' MyCounter is 1 here, so the array grows to two slots with ID(s) in the second one.
        ReDim Preserve NewCollection.Item(MyCounter)
        NewCollection.Item(MyCounter) = NewItem


        ' Unlike the two items above, this item is created with New rather than
        ' InitializeMyCommandItem, so its unset fields take the defaults of MyCommandItem itself.
        Dim HelpItem As New MyCommandItem
        MyCounter += 1
        SyntaxPositionCounter += 1
        HelpItem.Index = MyCounter
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "help"
        ' Together with IsHelpItem and the Switch "help", this marks the item as one that runs
        ' when it is double-clicked rather than taking typed input.
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        ' The fixed value 2 is lower than the positions 5 and 6 given to Class and ID(s), and it
        ' does not change if more items are added before this one.
        HelpItem.SyntaxPosition = 2
        ReDim Preserve NewCollection.Item(MyCounter)
        NewCollection.Item(MyCounter) = HelpItem


        ' MyCounter ends at 2, so Count is 3, matching the three slots stored in the array. Like
        ' the combo count above, it has to be set after the last item is added.
        NewCollection.Count = MyCounter + 1


        ' Assigning to the function name sets the value the function returns, and this is the only
        ' place that value is set.
        InitializeDeviceConsoleDriverFilesData = NewCollection
    End Function

End Module
