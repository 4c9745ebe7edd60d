''' <summary>
''' Builds the option table a user interface uses to compose a WMIC command line, returned as one
''' MyCommandItemCollection. The first three entries are the target: an alias picked from a combo
''' list of WMIC alias names, a class, or a path. Those three list each other in their exclusion and
''' dependency strings. After them come a WHERE clause, a verb combo (assoc, call, create, delete,
''' get, list, set), and options tied to those verb tokens through their DependencyPolicies strings,
''' followed by a closing help entry. Each entry takes the next Index and SyntaxPosition in order,
''' so moving a block moves where it lands in the list and in the assembled syntax.
''' </summary>
Module WMIC_Aliases


  ''' <summary>
  ''' Fills the collection one entry at a time. Each block takes a fresh item from
  ''' InitializeMyCommandItem, sets its properties, grows the Item array by one slot and stores the
  ''' item in it. Every block first advances myIndex and mySyntaxPosition, so an item's Index always
  ''' equals its array slot. With the 21 blocks plus the help entry, the result holds 22 items,
  ''' indices 0 through 21, and Count is set to match just before the return.
  ''' </summary>
  Public Function InitializeWMICAliasesData() As MyCommandItemCollection
    Dim MyCommandItemList As MyCommandItemCollection = Nothing
    Dim MyCommandItem As MyCommandItem = Nothing
    Dim myIndex As Integer
    Dim mySyntaxPosition As Integer

    ' Collection-wide settings are applied once, before any item is added.
    With MyCommandItemList
      .ExtractDataOfSelectedItemOnly = False
      .IsEndOfBranch = True
      ' -1 lies outside the 0 to 21 range of item indices, so the collection starts with no item
      ' selected.
      .CurrentlySelectedItemIndex = -1
    End With

    MyCommandItem = New MyCommandItem
    ' Starting at -1 lets the first "myIndex += 1" give 0, which keeps Index and array slot in
    ' step for every block.
    myIndex = -1
    ' The shared counter is advanced only once per call, and the items count on from this local
    ' copy. For example, if the counter was 5 on entry, it becomes 6, Alias gets SyntaxPosition 7,
    ' and Help gets 28.
    globalNextSyntaxPosition_ += 1
    mySyntaxPosition = globalNextSyntaxPosition_

    'ALIASES
    MyCommandItem = InitializeMyCommandItem()
    ' Each block repeats the same pattern: bump the index and syntax position, fill the item
    ' inside With, then ReDim and store.
    myIndex += 1
    mySyntaxPosition += 1
    With MyCommandItem
      .Index = myIndex
      .DisplayName = "Alias"
      ' Comma-separated entries, each a name followed by a caret-and-tilde suffix. The names here
      ' are the Switch values of the Class and Path items below, so renaming either switch means
      ' editing this string. Class and Path point back at Alias by its combo token name, "alias".
      .DependencyPolicies = "class^14~0,path^14~0"
      ' Names are wrapped in hyphens. Class and Path list the other two members of the trio the
      ' same way, so all three exclude each other.
      .ExclusiveList = "-class-path-"
      .ForceTextValueColorToSwitchColor = True
      .InputControlType = InputControlTypeEnum.TextAndComboBox
      ' IsRequired is set only on Alias, Class and Path.
      .IsRequired = True
      .IncludeInHelpSyntax = True
      .AutoQuote = True
      ' Every combo list in this function starts with this two-argument call, and each entry below
      ' takes its index from a parameterless IncrementComboIndex call. Entries are therefore
      ' numbered by the order they are written, so inserting or reordering lines renumbers every
      ' entry after them.
      IncrementComboIndex(True, True)
      ' Arguments are the combo item collection, a description, the token to insert, and the
      ' index. The second string is the WMIC alias name itself, and "alias" lists the aliases
      ' available.
      SetComboBoxData(.ComboBoxItems, "Access the aliases available on the local system", "alias", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Base board (also known as a motherboard or system board) management", "baseboard", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Basic input/output services (BIOS) management", "bios", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Boot configuration management.", "bootconfig", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "CD-ROM management", "cdrom", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Computer system management", "computersystem", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "CPU (Central Processing Unit) management", "cpu", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Computer system product information from SMBIOS", "csproduct", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "DataFile Management", "datafile", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "DCOM Application management", "dcomapp", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "User's Desktop management", "desktop", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Desktop Monitor management", "desktopmonitor", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Device memory addresses management", "devicememoryaddress", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Physical disk drive management", "diskdrive", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Disk space usage for NTFS volumes", "diskquota", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Direct memory access (DMA) channel management", "dmachannel", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "System environment settings management", "environment", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Filesystem directory entry management", "fsdir", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Group account management", "group", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "IDE Controller management", "idecontroller", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Interrupt request line (IRQ) management", "irq", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "schedule service jobs management", "job", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Management of system services that define execution dependencies", "loadorder", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Local storage device management", "logicaldisk", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "LOGON Sessions", "logon", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Cache memory management", "memcache", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, " System memory management (configuration layout and availability of memory)", "memlogical", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Memory chip information", "memorychip", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Computer system's physical memory management", "memphysical", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Network Client management", "netclient", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Network login information (of a particular user) management", "netlogin", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Protocols (and their network characteristics) management", "netprotocol", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Active network connection management", "netuse", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Network Interface Controller (NIC) management", "nic", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Network adapter management", "nicconfig", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "NT Domain management", "ntdomain", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Entries in the NT Event Log", "ntevent", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "NT eventlog file management", "nteventlog", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Manage common adapter devices built into the motherboard (system board)", "onboarddevice", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Installed Operating System/s management", "os", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Virtual memory file swapping management", "pagefile", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Page file settings management", "pagefileset", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Management of partitioned areas of a physical disk", "partition", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Input/Output port management", "port", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Physical connection ports management", "portconnector", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Printer device management", "printer", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Printer device configuration management", "printerconfig", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Print job management", "printjob", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Process management", "process", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Installation package task management", "product", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Quick Fix Engineering", "qfe", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Setting information for disk quotas on a volume", "quotasetting", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Remote Desktop connection permission management", "rdaccount", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Remote Desktop connection management on a specific network adapter", "rdnic", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Permissions to a specific Remote Desktop connection", "rdpermissions", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Turning Remote Desktop listener on or off remotely", "rdtoggle", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "memory Information gathering during operating system failure management", "recoveros", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Computer system registry management", "registry", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "SCSI Controller management", "scsicontroller", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Server information management", "server", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Service application management", "service", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Shadow copy management", "shadowcopy", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Shadow copy storage area management", "shadowstorage", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Shared resource management", "share", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "installed software product elements  Management", "softwareelement", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, " software product subsets of SoftwareElement Management", "softwarefeature", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Sound Device management", "sounddev", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Manage commands that run automatically when users log onto the computer", "startup", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "System account management", "sysaccount", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Management of the system driver for a base service", "sysdriver", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Physical system enclosure management", "systemenclosure", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Management of physical connection points (ports, slots and peripherals, etc", "systemslot", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Tape drive management", "tapedrive", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Data management of a temperature sensor (electronic thermometer)", "temperature", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Time zone data management", "timezone", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Uninterruptible power supply (UPS) management", "ups", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "User account management", "useraccount", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Voltage sensor (electronic voltmeter) data management", "voltage", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Local storage volume management", "volume", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Associates the disk quota setting with a specific disk volume", "volumequotasetting", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Per user storage volume quota management", "volumeuserquota", IncrementComboIndex())
      ' The list ends here with 82 alias entries; a new alias only needs one more line anywhere in
      ' the list.
      SetComboBoxData(.ComboBoxItems, "WMI service operational parameters management", "wmiset", IncrementComboIndex())

      ' Alias has no Switch, so only its chosen text is emitted. Like every item whose switch ends
      ' in a colon, it has ConcatenateTextValueToPrevText set.
      .ConcatenateTextValueToPrevText = True
      .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = mySyntaxPosition
    End With
    ' ReDim Preserve keeps the items already stored while growing the array to myIndex + 1 slots;
    ' the first time through that is a single slot.
    ReDim Preserve MyCommandItemList.Item(myIndex)
    MyCommandItemList.Item(myIndex) = MyCommandItem

    MyCommandItem = InitializeMyCommandItem()
    myIndex += 1
    mySyntaxPosition += 1
    With MyCommandItem
      .Index = myIndex
      .DisplayName = "Class"
      ' "class" is the name that the Alias and Path DependencyPolicies refer to.
      .Switch = "class"
      ' Refers back to Alias by its token "alias" and to Path by its switch "path".
      .DependencyPolicies = "alias^14~0,path^14~0"
      .ExclusiveList = "-Alias-path-"
      ' A free-text box with no combo list.
      .InputControlType = InputControlTypeEnum.TextBox
      .IncludeInHelpSyntax = True
      .IsRequired = True
      .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = mySyntaxPosition
    End With
    ReDim Preserve MyCommandItemList.Item(myIndex)
    MyCommandItemList.Item(myIndex) = MyCommandItem

    MyCommandItem = InitializeMyCommandItem()
    myIndex += 1
    mySyntaxPosition += 1
    With MyCommandItem
      .Index = myIndex
      .DisplayName = "Path"
      ' "path" is the name that the Alias, Class and WHERE DependencyPolicies refer to.
      .Switch = "path"
      .DependencyPolicies = "alias^14~0,class^14~0"
      .ExclusiveList = "-Alias-class-"
      .InputControlType = InputControlTypeEnum.TextBox
      .IncludeInHelpSyntax = True
      .IsRequired = True
      .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = mySyntaxPosition
    End With
    ReDim Preserve MyCommandItemList.Item(myIndex)
    MyCommandItemList.Item(myIndex) = MyCommandItem

    MyCommandItem = InitializeMyCommandItem()
    myIndex += 1
    mySyntaxPosition += 1
    With MyCommandItem
      .Index = myIndex
      .DisplayName = "WHERE Clause"
      .Switch = "where"
      ' Tied to alias and path but not class. Its suffix ends in 24, as do all later entries,
      ' while the three target items use 0.
      .DependencyPolicies = "alias^14~24,path^14~24"
      .InputControlType = InputControlTypeEnum.TextBox
      ' The target trio uses group 1, WHERE uses group 3, the verb uses group 6 and the verb
      ' options use group 2.
      .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
      .SyntaxPosition = mySyntaxPosition
    End With

    ReDim Preserve MyCommandItemList.Item(myIndex)
    MyCommandItemList.Item(myIndex) = MyCommandItem


    MyCommandItem = InitializeMyCommandItem()
    myIndex += 1
    mySyntaxPosition += 1
    With MyCommandItem
      .Index = myIndex
      ' No Switch and no DependencyPolicies are set. Its combo tokens (assoc, call, create,
      ' delete, get, list, set) are the names that the following items use in their
      ' DependencyPolicies, so changing a token breaks those links.
      .DisplayName = "verb/action"

      ' Colon separators put three settings on one line.
      .InputControlType = InputControlTypeEnum.TextAndComboBox : .IncludeInHelpSyntax = True : .ForceTextValueColorToSwitchColor = True
      IncrementComboIndex(True, True)
      SetComboBoxData(.ComboBoxItems, "query associators of ", "assoc", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "call/Execute a method", "call", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Create a new instance and set its property values", "create", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "Delete the current instance or set of instances", "delete", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "get properties", "get", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "list properties", "list", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "set properties", "set", IncrementComboIndex())

      .PermanentBgColor = globalItemGroup_6_BackgroundColoR_
      .SyntaxPosition = mySyntaxPosition
    End With
    ReDim Preserve MyCommandItemList.Item(myIndex)
    MyCommandItemList.Item(myIndex) = MyCommandItem

    MyCommandItem = InitializeMyCommandItem()
    myIndex += 1
    mySyntaxPosition += 1
    With MyCommandItem
      .Index = myIndex
      .DisplayName = "format specifier"
      ' The switch is a lone colon, and it is the only item that also concatenates its switch to
      ' the preceding text.
      .Switch = ":"
      ' Active only for the "assoc" verb token, as are the three /result and /assoc switches after
      ' it.
      .DependencyPolicies = "assoc^14~24"
      ' A file-open browser lets the user pick a file. The filter on the next line limits it to
      ' .xsl files, and AutoQuote is set for the chosen path.
      .InputControlType = InputControlTypeEnum.TextBox : .BrowseDialogType = BrowseDialogTypeStruct.FileOpen : .AutoQuote = True
      .FileFilterString = "XSL files(*.xsl)|*.xsl"
      .ConcatenateTextValueToPrevText = True
      .ConcatenateSwitchToPrevText = True

      .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
      .SyntaxPosition = mySyntaxPosition
    End With
    ReDim Preserve MyCommandItemList.Item(myIndex)
    MyCommandItemList.Item(myIndex) = MyCommandItem

    MyCommandItem = InitializeMyCommandItem()
    myIndex += 1
    mySyntaxPosition += 1
    With MyCommandItem
      .Index = myIndex
      .DisplayName = "result class name"
      ' The trailing colon means the value follows the switch, and ConcatenateTextValueToPrevText
      ' is set on this item.
      .Switch = "/resultclass:"
      .DependencyPolicies = "assoc^14~24"
      .InputControlType = InputControlTypeEnum.TextBox : .AutoQuote = True
      .ConcatenateTextValueToPrevText = True
      .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
      .SyntaxPosition = mySyntaxPosition
    End With
    ReDim Preserve MyCommandItemList.Item(myIndex)
    MyCommandItemList.Item(myIndex) = MyCommandItem

    MyCommandItem = InitializeMyCommandItem()
    myIndex += 1
    mySyntaxPosition += 1
    With MyCommandItem
      .Index = myIndex
      .DisplayName = "result role name"
      .Switch = "/resultrole:"
      .DependencyPolicies = "assoc^14~24"
      .InputControlType = InputControlTypeEnum.TextBox : .AutoQuote = True
      .ConcatenateTextValueToPrevText = True
      .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
      .SyntaxPosition = mySyntaxPosition
    End With
    ReDim Preserve MyCommandItemList.Item(myIndex)
    MyCommandItemList.Item(myIndex) = MyCommandItem

    MyCommandItem = InitializeMyCommandItem()
    myIndex += 1
    mySyntaxPosition += 1
    With MyCommandItem
      .Index = myIndex
      .DisplayName = "association class"
      .Switch = "/assocclass:"
      .DependencyPolicies = "assoc^14~24"
      .InputControlType = InputControlTypeEnum.TextBox : .AutoQuote = True
      .ConcatenateTextValueToPrevText = True
      .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
      .SyntaxPosition = mySyntaxPosition
    End With
    ReDim Preserve MyCommandItemList.Item(myIndex)
    MyCommandItemList.Item(myIndex) = MyCommandItem

    MyCommandItem = InitializeMyCommandItem()
    myIndex += 1
    mySyntaxPosition += 1
    With MyCommandItem
      .Index = myIndex
      .DisplayName = "method name"
      ' Tied to the "call" token. Its middle code is 13, while the parameter list's is 14, so copy
      ' these suffixes exactly when adding entries.
      .DependencyPolicies = "call^13~24"
      ' No Switch: the method name is emitted as bare text after the verb.
      .InputControlType = InputControlTypeEnum.TextBox : .AutoQuote = True
      .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
      .SyntaxPosition = mySyntaxPosition
    End With
    ReDim Preserve MyCommandItemList.Item(myIndex)
    MyCommandItemList.Item(myIndex) = MyCommandItem

    MyCommandItem = InitializeMyCommandItem()
    myIndex += 1
    mySyntaxPosition += 1
    With MyCommandItem
      .Index = myIndex
      .DisplayName = "method parameter list"
      ' The parameter list carries no Switch, so only its text follows the method name.
      .DependencyPolicies = "call^14~24"
      .InputControlType = InputControlTypeEnum.TextBox : .AutoQuote = True
      .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
      .SyntaxPosition = mySyntaxPosition
    End With
    ReDim Preserve MyCommandItemList.Item(myIndex)
    MyCommandItemList.Item(myIndex) = MyCommandItem

    MyCommandItem = InitializeMyCommandItem()
    myIndex += 1
    mySyntaxPosition += 1
    With MyCommandItem
      .Index = myIndex
      .DisplayName = "property names & values"
      ' A single entry serves both the "create" and "set" verbs, so the comma-separated form
      ' allows one item to depend on several tokens.
      .DependencyPolicies = "create^13~24,set^13~24"
      .InputControlType = InputControlTypeEnum.TextBox : .AutoQuote = True
      .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
      .SyntaxPosition = mySyntaxPosition
    End With
    ReDim Preserve MyCommandItemList.Item(myIndex)
    MyCommandItemList.Item(myIndex) = MyCommandItem

    MyCommandItem = InitializeMyCommandItem()
    myIndex += 1
    mySyntaxPosition += 1
    With MyCommandItem
      .Index = myIndex
      .DisplayName = "interactive ( prompt)"
      .Switch = "/interactive"
      ' Tied to the "delete" verb, together with the /nointeractive item after it.
      .DependencyPolicies = "delete^14~24"
      ' The ExclusiveList pairs this item with /nointeractive by switch name, and that item lists
      ' this one in return, so the two cannot both be set.
      .ExclusiveList = "/nointeractive-"
      ' A colon is kept as a separate text-box switch, so the optional text is tied to the switch
      ' with it.
      .TextboxOnlySwitch = ":"
      ' Combines a check box for the bare switch with a text box for an optional value.
      .InputControlType = InputControlTypeEnum.TextAndCheckBox : .AutoQuote = True
      .ConcatenateTextValueToPrevText = True
      .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
      .SyntaxPosition = mySyntaxPosition
    End With
    ReDim Preserve MyCommandItemList.Item(myIndex)
    MyCommandItemList.Item(myIndex) = MyCommandItem

    MyCommandItem = InitializeMyCommandItem()
    myIndex += 1
    mySyntaxPosition += 1
    With MyCommandItem
      .Index = myIndex
      .DisplayName = "no interactive (no prompts)"
      .Switch = "/nointeractive"
      .DependencyPolicies = "delete^14~24"
      .ExclusiveList = "/interactive-"
      ' Check box only: the switch is either present or absent, with no value.
      .InputControlType = InputControlTypeEnum.CheckBox
      .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
      .SyntaxPosition = mySyntaxPosition
    End With
    ReDim Preserve MyCommandItemList.Item(myIndex)
    MyCommandItemList.Item(myIndex) = MyCommandItem

    MyCommandItem = InitializeMyCommandItem()
    myIndex += 1
    mySyntaxPosition += 1
    With MyCommandItem
      .Index = myIndex
      .DisplayName = "property list"
      ' Tied to the "get" verb token, and so is the return type combo that follows.
      .DependencyPolicies = "get^14~24"
      .InputControlType = InputControlTypeEnum.TextBox : .AutoQuote = True
      .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
      .SyntaxPosition = mySyntaxPosition
    End With
    ReDim Preserve MyCommandItemList.Item(myIndex)
    MyCommandItemList.Item(myIndex) = MyCommandItem

    MyCommandItem = InitializeMyCommandItem()
    myIndex += 1
    mySyntaxPosition += 1
    With MyCommandItem
      .Index = myIndex
      .DisplayName = "return type"
      .DependencyPolicies = "get^14~24"
      ' ForceTextValueColorToSwitchColor is set, as on Alias and the verb combo. Those are the
      ' items whose combo tokens stand without a separate Switch.
      .InputControlType = InputControlTypeEnum.TextAndComboBox : .ForceTextValueColorToSwitchColor = True
      IncrementComboIndex(True, True)
      ' These tokens include the leading slash because the item has no Switch of its own.
      SetComboBoxData(.ComboBoxItems, "value", "/value", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "data and metadata", "/all", IncrementComboIndex())

      .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
      .SyntaxPosition = mySyntaxPosition
    End With
    ReDim Preserve MyCommandItemList.Item(myIndex)
    MyCommandItemList.Item(myIndex) = MyCommandItem

    MyCommandItem = InitializeMyCommandItem()
    myIndex += 1
    mySyntaxPosition += 1
    With MyCommandItem
      .Index = myIndex
      .DisplayName = "list format"
      ' Tied to the "list" verb. The tokens are plain words with no slash, and there is no Switch.
      .DependencyPolicies = "list^14~24"
      .InputControlType = InputControlTypeEnum.TextAndComboBox
      IncrementComboIndex(True, True)
      SetComboBoxData(.ComboBoxItems, "  core set of the properties", "brief", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, " The full set of properties. This is the default set of LIST properties", "full", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, " The instance paths only ", "instance", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, " The status and related properties of the object", "status", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, " System properties  ", "system", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, " The writeable properties of the objects ", "writeable", IncrementComboIndex())
      .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
      .SyntaxPosition = mySyntaxPosition
    End With
    ReDim Preserve MyCommandItemList.Item(myIndex)
    MyCommandItemList.Item(myIndex) = MyCommandItem

    MyCommandItem = InitializeMyCommandItem()
    myIndex += 1
    mySyntaxPosition += 1
    With MyCommandItem
      .Index = myIndex
      .DisplayName = "Translate output"
      ' Offered for both get and list. The chosen token follows "/translate:" directly.
      .Switch = "/translate:"
      .DependencyPolicies = "get^14~24,list^14~24"
      .InputControlType = InputControlTypeEnum.TextAndComboBox
      IncrementComboIndex(True, True)
      SetComboBoxData(.ComboBoxItems, "basic xml", "basicxml", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "no comma", "nocomma", IncrementComboIndex())
      .ConcatenateTextValueToPrevText = True
      .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
      .SyntaxPosition = mySyntaxPosition
    End With
    ReDim Preserve MyCommandItemList.Item(myIndex)
    MyCommandItemList.Item(myIndex) = MyCommandItem

    MyCommandItem = InitializeMyCommandItem()
    myIndex += 1
    mySyntaxPosition += 1
    With MyCommandItem
      .Index = myIndex
      .DisplayName = "refresh values after interval (seconds)"
      ' Free text for the interval. The "/every:" switch string is also the dependency name used
      ' by the /repeat: item.
      .Switch = "/every:"
      .DependencyPolicies = "get^14~24,list^14~24"
      .InputControlType = InputControlTypeEnum.TextBox
      .ConcatenateTextValueToPrevText = True
      .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
      .SyntaxPosition = mySyntaxPosition
    End With
    ReDim Preserve MyCommandItemList.Item(myIndex)
    MyCommandItemList.Item(myIndex) = MyCommandItem

    MyCommandItem = InitializeMyCommandItem()
    myIndex += 1
    mySyntaxPosition += 1
    With MyCommandItem
      .Index = myIndex
      .DisplayName = "number of refreshes"
      .Switch = "/repeat:"
      ' Depends on a switch, not a verb token: the dependency name "/every:" matches the Switch
      ' above, slash and colon included.
      .DependencyPolicies = "/every:^14~24"
      .InputControlType = InputControlTypeEnum.TextBox
      .ConcatenateTextValueToPrevText = True
      .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
      .SyntaxPosition = mySyntaxPosition
    End With
    ReDim Preserve MyCommandItemList.Item(myIndex)
    MyCommandItemList.Item(myIndex) = MyCommandItem


    MyCommandItem = InitializeMyCommandItem()
    myIndex += 1
    mySyntaxPosition += 1
    With MyCommandItem
      .Index = myIndex
      .DisplayName = "output format"
      .Switch = "/format:"
      .DependencyPolicies = "get^14~24,list^14~24"
      ' Offers a file-open browser, with no FileFilterString set, in addition to the combo list.
      .InputControlType = InputControlTypeEnum.TextAndComboBox : .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
      IncrementComboIndex(True, True)
      SetComboBoxData(.ComboBoxItems, "CSV", "csv", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "HFORM", "hform", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "HMOF", "hmof", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "HTABLE", "htable", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "HXML", "hxml", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "LIST", "list", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "RAWXML", "rawxml", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "TABLE", "table", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "VALUE", "value", IncrementComboIndex())
      ' From here the list pairs each format name with its ".xsl" spelling as separate entries,
      ' each with its own index.
      SetComboBoxData(.ComboBoxItems, "htable-sortby", "htable-sortby", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "htable-sortby.xsl", "htable-sortby.xsl", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "texttablewsys", "texttablewsys", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "texttablewsys.xsl", "texttablewsys.xsl", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "wmiclimofformat", "wmiclimofformat", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "wmiclimofformat.xsl", "wmiclimofformat.xsl", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, " wmiclitableformat", "wmiclitableformat", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "wmiclitableformat.xsl", "wmiclitableformat.xsl", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "wmiclitableformatnosys", "wmiclitableformatnosys", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "wmiclitableformatnosys.xsl", "wmiclitableformatnosys.xsl", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "wmiclivalueformat", "wmiclivalueformat", IncrementComboIndex())
      SetComboBoxData(.ComboBoxItems, "wmiclivalueformat.xsl", "wmiclivalueformat.xsl", IncrementComboIndex())
      ' The chosen format or browsed file follows "/format:" directly, as with the other colon
      ' switches.
      .ConcatenateTextValueToPrevText = True
      .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
      .SyntaxPosition = mySyntaxPosition
    End With
    ReDim Preserve MyCommandItemList.Item(myIndex)
    MyCommandItemList.Item(myIndex) = MyCommandItem

    '   ********************   HELP ITEM *******************************
    Dim HelpItem As New MyCommandItem
    ' It takes the next index and position like every other item, which makes it the last entry in
    ' the collection.
    myIndex += 1 : mySyntaxPosition += 1
    With HelpItem
      .Index = myIndex
      .DisplayName = "Help"
      ' "/?" is the help switch, and ExecuteOnDBLClick is set only on this item.
      .Switch = "/?" : .ExecuteOnDBLClick = True
      .PermanentBgColor = globalHelpItemBackgroundColoR_
      ' IsHelpItem and the help background color are set on this entry alone.
      .IsHelpItem = True
      .SyntaxPosition = mySyntaxPosition
    End With

    ReDim Preserve MyCommandItemList.Item(myIndex)
    MyCommandItemList.Item(myIndex) = HelpItem
    ' Count is set only here, once, to myIndex + 1, which gives 22 for the 22 items.
    MyCommandItemList.Count = myIndex + 1

    ' The collection is returned with no item selected, as set at the top of the function.
    Return MyCommandItemList
  End Function

End Module
