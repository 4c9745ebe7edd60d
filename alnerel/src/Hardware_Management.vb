''' <summary>
''' Builds the top-level list of hardware-related command entries, one MyCommandItem per external
''' program or control panel target, stored in an array inside a MyCommandItemCollection that grows
''' by one slot per entry. Each entry keeps the text to run in Switch. Entries that take arguments
''' get their SubCommandsCollection by calling another module's initializer right away, so calling
''' this function also builds every listed sub-list. All root entries share syntax position 1, while
''' sub-lists such as the one LodCounter builds number their items from 2 upward.
''' </summary>
Module Hardware_Management
    ''' <summary>
    ''' Returns 19 entries at indices 0 through 18 with Count 19, each placed in the order its block
    ''' appears below.
    ''' </summary>
    Function InitializeHardwareVirtualListviewTrEE_Items() As MyCommandItemCollection
        ' The result variable carries the function's name and is filled through the With block
        ' that follows; whatever it holds when the function ends is returned.
        InitializeHardwareVirtualListviewTrEE_Items = Nothing
        With InitializeHardwareVirtualListviewTrEE_Items
            ' True for this root list, whereas the LodCounter sub-list sets the same flag to
            ' False.
            .ExtractDataOfSelectedItemOnly = True
            ' -1 lies below the first valid index 0, so the list starts with no entry selected.
            .CurrentlySelectedItemIndex = -1
            ' Counter begins at -1 and is raised before each entry, so the first entry lands at 0
            ' and Counter always equals the last filled index; after the 19th entry it is 18.
            Dim Counter As Integer = -1
            ' Never changed below, so every root entry gets syntax position 1, one less than the
            ' first position the LodCounter sub-list assigns.
            Dim SyntaxPosition As Integer = 1
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ' ReDim Preserve grows the array to Counter + 1 slots while keeping the entries
            ' already filled; every block repeats this grow-then-fill step before touching the new
            ' slot, since writing .Item(Counter) first would index past the end.
            ReDim Preserve .Item(Counter)
            ' DisplayName is the short label; Description and FullName, where a block sets them,
            ' add longer text, and blocks that omit them leave those fields unset.
            .Item(Counter).DisplayName = "Device console"
            .Item(Counter).Description = "enable, disable, add, remove, and list hardware devices. Display resources used by devices and manage device drivers"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            .Item(Counter).Switch = "Devcon"
            ' Index is copied from Counter, so it always matches the array slot; inserting or
            ' moving a block renumbers every later entry with no other edits.
            .Item(Counter).Index = Counter
            .Item(Counter).IsCommandRoot = True
            ' DeviceConsole's initializer runs during this build, so its sub-list is complete
            ' before the root list is returned; this entry sets no ExecuteOnDBLClick, unlike the
            ' GUI entries below.
            .Item(Counter).SubCommandsCollection = DeviceConsole.InitializeDeviceConsoleData()
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Device manager"
            .Item(Counter).Description = "update the drivers (or software) for hardware devices, modify hardware settings, and troubleshoot problems"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            .Item(Counter).Switch = "Devmgmt.msc"
            .Item(Counter).Index = Counter
            ' Set together with ExecuteOnDBLClick and without a SubCommandsCollection, the same
            ' pattern every IsGUITool entry in this list follows.
            .Item(Counter).IsGUITool = True
            .Item(Counter).IsCommandRoot = True
            .Item(Counter).ExecuteOnDBLClick = True
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Memory Diag"
            .Item(Counter).FullName = "Memory Diagnostics Tool"
            .Item(Counter).Description = "Check your computer for memory problems"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            .Item(Counter).Switch = "MdSched.exe"
            .Item(Counter).Index = Counter
            .Item(Counter).IsGUITool = True
            .Item(Counter).IsCommandRoot = True
            .Item(Counter).ExecuteOnDBLClick = True
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "DM diagnostics"
            .Item(Counter).FullName = "Disk Manager Diagnostics printout tool"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            .Item(Counter).Switch = "Dmdiag"
            .Item(Counter).Index = Counter
            .Item(Counter).IsCommandRoot = True
            ' Dmdiag, Driverquery and Getmac combine ExecuteOnDBLClick with a
            ' SubCommandsCollection, whereas Devcon, Lodctr, Powercfg and Unlodctr have a sub-list
            ' but leave ExecuteOnDBLClick unset.
            .Item(Counter).ExecuteOnDBLClick = True
            .Item(Counter).SubCommandsCollection = DiskMngrDiag.InitializeDiskMngrDiagData()
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Disk probe"
            .Item(Counter).Description = "Edit sector data for drives on computers"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            .Item(Counter).Switch = "Dskprobe.exe"
            .Item(Counter).Index = Counter
            .Item(Counter).IsGUITool = True
            .Item(Counter).IsCommandRoot = True
            .Item(Counter).ExecuteOnDBLClick = True
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Driver query"
            .Item(Counter).FullName = "Device Driver Query"
            .Item(Counter).Description = "display a list of installed device drivers"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            .Item(Counter).Switch = "Driverquery"
            .Item(Counter).Index = Counter
            .Item(Counter).IsCommandRoot = True
            .Item(Counter).ExecuteOnDBLClick = True
            .Item(Counter).SubCommandsCollection = DriverQuery.InitializeDriverQueryData()
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Game controllers"
            .Item(Counter).Description = "Configure installed Game Controllers"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            .Item(Counter).Switch = "Joy.cpl"
            .Item(Counter).Index = Counter
            .Item(Counter).IsCommandRoot = True
            .Item(Counter).IsGUITool = True
            .Item(Counter).ExecuteOnDBLClick = True
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Get MAC"
            .Item(Counter).FullName = "Get Media Access Control Address"
            .Item(Counter).Description = "Query the media access control (MAC) address and list of network protocols associated with each address for all network cards in a computer, either locally or across a network"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            .Item(Counter).Switch = "Getmac"
            .Item(Counter).Index = Counter
            .Item(Counter).IsCommandRoot = True
            .Item(Counter).ExecuteOnDBLClick = True
            .Item(Counter).SubCommandsCollection = GetMAC.InitializeGetMACData()
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Keyboard"
            .Item(Counter).Description = "Configure computer Keyboard settings"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            ' Switch may hold a program plus an argument; this entry, Mouse, Scanner/camera and
            ' Speech all run Control.exe, each with a different argument.
            .Item(Counter).Switch = "Control.exe keyboard"
            .Item(Counter).Index = Counter
            .Item(Counter).IsCommandRoot = True
            .Item(Counter).IsGUITool = True
            .Item(Counter).ExecuteOnDBLClick = True
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Load counter"
            .Item(Counter).FullName = "Register Performance Counter"
            .Item(Counter).Description = "Update Performance Monitor counter names and explain text for an extensible counter"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            .Item(Counter).Switch = "Lodctr"
            .Item(Counter).Index = Counter
            .Item(Counter).IsCommandRoot = True
            ' Built by LodCounter.InitializeLodCounterData, whose six items take syntax positions
            ' 2 through 7 after this root's position 1.
            .Item(Counter).SubCommandsCollection = LodCounter.InitializeLodCounterData()
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Mouse"
            .Item(Counter).FullName = "Configure Mouse settings"
            .Item(Counter).Description = "Customize Mouse settings such as button configuration, double-click speed, mouse pointers and speed of motion."
            .Item(Counter).SyntaxPosition = SyntaxPosition
            .Item(Counter).Switch = "Control.exe mouse"
            .Item(Counter).Index = Counter
            .Item(Counter).IsCommandRoot = True
            .Item(Counter).IsGUITool = True
            .Item(Counter).ExecuteOnDBLClick = True
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Phone/modem"
            .Item(Counter).Description = "configure telephone dialing rules and modem settings"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            .Item(Counter).Switch = "Telephon.cpl"
            .Item(Counter).Index = Counter
            .Item(Counter).IsCommandRoot = True
            .Item(Counter).IsGUITool = True
            .Item(Counter).ExecuteOnDBLClick = True
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Power options"
            .Item(Counter).Description = "manage computer power settings. Add, remove, and change power schemes"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            .Item(Counter).Switch = "Powercfg.cpl"
            .Item(Counter).Index = Counter
            .Item(Counter).IsCommandRoot = True
            .Item(Counter).IsGUITool = True
            .Item(Counter).ExecuteOnDBLClick = True
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Power config"
            .Item(Counter).FullName = "Power Configuration"
            .Item(Counter).Description = "Manage computer Power Configuration"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            ' Powercfg.cpl above and Powercfg here are separate entries: the first is a GUI entry
            ' with no sub-list, this one gets its sub-list from PowerConfig and sets no
            ' ExecuteOnDBLClick.
            .Item(Counter).Switch = "Powercfg"
            .Item(Counter).Index = Counter
            .Item(Counter).IsCommandRoot = True
            .Item(Counter).SubCommandsCollection = PowerConfig.InitializePowerConfigData()
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Scanner/camera"
            .Item(Counter).Description = "install scanners, digital still cameras, digital video cameras, and other image-capturing devices. Download and save pictures. View device properties, delete pictures and print photos"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            .Item(Counter).Switch = "Control.exe scannercamera"
            .Item(Counter).Index = Counter
            .Item(Counter).IsCommandRoot = True
            .Item(Counter).IsGUITool = True
            .Item(Counter).ExecuteOnDBLClick = True
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Sounds/audio"
            .Item(Counter).Description = "Configure audio devices and change sound schemes"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            .Item(Counter).Switch = "Mmsys.cpl"
            .Item(Counter).Index = Counter
            .Item(Counter).IsCommandRoot = True
            .Item(Counter).IsGUITool = True
            .Item(Counter).ExecuteOnDBLClick = True
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Speech"
            .Item(Counter).Description = "configure Speech recognition settings"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            .Item(Counter).Switch = "Control.exe speech"
            .Item(Counter).Index = Counter
            .Item(Counter).IsCommandRoot = True
            .Item(Counter).IsGUITool = True
            .Item(Counter).ExecuteOnDBLClick = True
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Telephony"
            .Item(Counter).Description = "configure and manage the Telephony service"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            .Item(Counter).Switch = "Tapimgmt.msc"
            .Item(Counter).Index = Counter
            .Item(Counter).IsCommandRoot = True
            .Item(Counter).IsGUITool = True
            .Item(Counter).ExecuteOnDBLClick = True
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Unload counter"
            .Item(Counter).Description = "Unload Performance Counter. Remove counter names and explain text for the specified extensible counter"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            .Item(Counter).Switch = "Unlodctr"
            .Item(Counter).Index = Counter
            .Item(Counter).IsCommandRoot = True
            ' Last entry, at index 18; the Count assignment after it is Counter + 1, which gives
            ' 19, so any new block must sit before that assignment for Count to include it.
            .Item(Counter).SubCommandsCollection = Unlodctr.InitializeUnlodctrData()
            '''''''''''''''''''''''''''''''''''''''''''
            .Count = Counter + 1
        End With
    End Function
End Module
