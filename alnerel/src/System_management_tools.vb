''' <summary>
''' Holds the top-level list of system management tools and fills it with one entry per tool, where
''' each entry's Switch is the command text for that tool. Command-line tools get their option list
''' from the matching module's initializer, which is called while this list is built. GUI consoles
''' and a few plain commands get no option list. A shared counter in Declarations,
''' globalNextSyntaxPosition_, is reset to 1 before some of these calls. Initializers such as Time
''' read and advance that counter, so the order of calls and resets shapes the syntax positions
''' their lists receive.
''' </summary>
Module System_management_tools
    ''' <summary>
    ''' Module-level, so every caller sees the same list. The initializer below writes into it
    ''' directly rather than into a local.
    ''' </summary>
    Public SysMgmtToolsVirtualListviewTrEE_ As MyCommandItemCollection
    ''' <summary>
    ''' Fills the module-level tool list in place with 27 top-level entries. Every entry has
    ''' SyntaxPosition 1, so the tool's own command comes first in the built line. Each tool's
    ''' sub-command initializer is called here, so one call builds every option list.
    ''' </summary>
    Public Function InitializeSysMgmtToolsVirtualListviewTrEE_Items() As MyCommandItemCollection
        With SysMgmtToolsVirtualListviewTrEE_
            ' An upper bound of 26 gives slots 0 to 26. Count on the next line must stay at 27 to
            ' match, so change both together when adding a tool.
            ReDim .Item(26)
            .Count = 27
            ' The top level sets this True, while the SystemInfo and Time option lists set it
            ' False.
            .ExtractDataOfSelectedItemOnly = True
            ' -1 lies outside slots 0 to 26, so no tool starts out selected.
            .CurrentlySelectedItemIndex = -1
            .Item(00).DisplayName = "Boot config"
            .Item(00).Description = "Configure, query, or change boot options/settings in the Boot.ini file "
            ' SystemInfo's own options begin at position 2, right after this one.
            .Item(00).SyntaxPosition = 1
            .Item(00).Switch = "BootCfg"

            ' Index repeats the slot number for every entry, so keep the two equal when moving an
            ' entry.
            .Item(00).Index = 0
            ' IsCommandRoot is set on every entry in this list.
            .Item(00).IsCommandRoot = True
            ' Each call of this function calls the sub-initializers again. SystemInfo hands back
            ' its cached list, while Time builds a new one each time.
            .Item(00).SubCommandsCollection = BootConfig.InitializeBootConfigData()

            .Item(01).DisplayName = "C script"
            .Item(01).Description = "Start a script so that it runs in a command-line environment"
            .Item(01).SyntaxPosition = 1
            .Item(01).Switch = "Cscript"

            .Item(01).Index = 1
            .Item(01).IsCommandRoot = True
            .Item(01).SubCommandsCollection = Cscript.InitializeCscriptData()

            .Item(02).DisplayName = "Page file config"
            .Item(02).Description = "display and configure system paging file Virtual Memory settings"
            .Item(02).SyntaxPosition = 1
            .Item(02).Switch = "PageFileConfig"

            .Item(02).Index = 2
            .Item(02).IsCommandRoot = True
            .Item(02).SubCommandsCollection = PageFileConfig.InitializePageFileCfgData()

            .Item(03).DisplayName = "Shut down"
            .Item(03).Description = "shut down or restart local or remote computers"
            .Item(03).SyntaxPosition = 1
            .Item(03).Switch = "Shutdown"

            .Item(03).Index = 3
            .Item(03).IsCommandRoot = True
            ' Shutdown, Systeminfo, mode, Msinfo32, Path, Time, Ver and slots 20 to 26 set
            ' ExecuteOnDBLClick; the other tools do not.
            .Item(03).ExecuteOnDBLClick = True
            .Item(03).SubCommandsCollection = Shutdown.InitializeShutDownData()

            .Item(04).DisplayName = "System Info"
            .Item(04).Description = "Display detailed configuration information about a computer and its operating system, including operating system configuration, security information, product ID, and hardware properties (such as RAM, disk space, and network cards)"
            .Item(04).SyntaxPosition = 1
            .Item(04).Switch = "Systeminfo"

            .Item(04).Index = 4
            .Item(04).ExecuteOnDBLClick = True
            .Item(04).IsCommandRoot = True
            .Item(04).SubCommandsCollection = SystemInfo.InitializeSystemInfoData()

            .Item(05).DisplayName = "Win script"
            .Item(05).Description = "run scripts or script files"
            .Item(05).SyntaxPosition = 1
            .Item(05).Switch = "Wscript"

            .Item(05).Index = 5
            .Item(05).IsCommandRoot = True
            .Item(05).SubCommandsCollection = Wscript.InitializeWscriptData()

            .Item(06).DisplayName = "BCD edit"
            .Item(06).FullName = "Boot Configuration Data editor"
            .Item(06).SyntaxPosition = 1
            .Item(06).Switch = "Bcdedit"

            .Item(06).Index = 6
            ' Slot 6 and slot 06 are the same index, so the mixed forms here act on one entry.
            .Item(6).IsCommandRoot = True
            ' IsProCommand is set only for Bcdedit, Wdsutil and Wecutil.
            .Item(06).IsProCommand = True
            .Item(06).SubCommandsCollection = BCDEdit.InitializeBCDEditData()


            .Item(07).DisplayName = "KTM utility"
            .Item(07).FullName = "Kernel Transaction Manager utility"
            .Item(07).SyntaxPosition = 1
            .Item(07).Switch = "Ktmutil"

            .Item(07).Index = 7
            .Item(7).IsCommandRoot = True
            .Item(07).SubCommandsCollection = KTMUtility.InitializeKTMUtilityData()

            '----mode
            Declarations.globalNextSyntaxPosition_ = 1
            .Item(08).DisplayName = "mode"
            .Item(08).FullName = "Display system status, change system settings, change command prompt settings, or reconfigure ports or devices"
            .Item(08).SyntaxPosition = 1
            .Item(08).Switch = "mode"

            .Item(08).Index = 8
            .Item(08).IsCommandRoot = True
            .Item(08).ExecuteOnDBLClick = True
            .Item(08).SubCommandsCollection = Mode.InitializeModeData()

            '-------msiexec
            Declarations.globalNextSyntaxPosition_ = 1
            .Item(09).DisplayName = "MSI exec"
            .Item(09).FullName = "install, modify, and perform operations on Windows Installer"
            .Item(09).SyntaxPosition = 1
            .Item(09).Switch = "Msiexec"

            .Item(09).Index = 9
            .Item(09).IsCommandRoot = True
            .Item(09).SubCommandsCollection = MSIExec.InitializeMSIExecData()

            .Item(10).DisplayName = "MS info 32"
            .Item(10).FullName = "display details of computer hardware configuration, computer components, software, operating system and drivers"
            .Item(10).SyntaxPosition = 1
            .Item(10).Switch = "Msinfo32"

            .Item(10).Index = 10
            .Item(10).IsCommandRoot = True
            .Item(10).ExecuteOnDBLClick = True
            ' No SubCommandsCollection is assigned here. The ReDim without Preserve cleared every
            ' slot, so this field keeps its default. The same holds for Ver, Winsat and slots 20
            ' to 26.
            .Item(10).IsGUITool = True

            '---set path
            .Item(11).DisplayName = "Path"
            .Item(11).FullName = "Set the command path in the PATH environment variable (the set of directories used to search for executable files)"
            .Item(11).SyntaxPosition = 1
            .Item(11).Switch = "Path"

            .Item(11).Index = 11
            .Item(11).IsCommandRoot = True
            .Item(11).ExecuteOnDBLClick = True
            .Item(11).IsGUITool = True
            .Item(11).SubCommandsCollection = Path.InitializePathData()


            '-----reg
            Declarations.globalNextSyntaxPosition_ = 1
            .Item(12).DisplayName = "Registry"
            .Item(12).FullName = "Perform operations on registry subkey information and values in registry entries"
            .Item(12).SyntaxPosition = 1
            .Item(12).Switch = "Reg"

            .Item(12).Index = 12
            .Item(12).IsCommandRoot = True
            .Item(12).SubCommandsCollection = Reg.InitializeRegData()

            '--reg32
            .Item(13).DisplayName = "Reg server"
            .Item(13).FullName = "Register .dll files as command components in the registry"
            .Item(13).SyntaxPosition = 1
            .Item(13).Switch = "Regsvr32"

            .Item(13).Index = 13
            .Item(13).IsCommandRoot = True
            .Item(13).SubCommandsCollection = Regsvr32.InitializeRegsvr32Data()


            '---rpc info
            .Item(14).DisplayName = "RPC info"
            .Item(14).FullName = "list programs on remote computers"
            .Item(14).SyntaxPosition = 1
            .Item(14).Switch = "Rpcinfo"

            .Item(14).Index = 14
            .Item(14).IsCommandRoot = True
            .Item(14).SubCommandsCollection = RpcInfo.InitializeRpcInfoData()

            '-----time 
            .Item(15).DisplayName = "time"
            .Item(15).FullName = "Display or set the system time"
            .Item(15).SyntaxPosition = 1
            .Item(15).Switch = "Time"

            .Item(15).Index = 15
            .Item(15).IsCommandRoot = True
            .Item(15).ExecuteOnDBLClick = True
            ' No reset comes right before this call, so Time numbers its options from the counter
            ' value left after the calls since the reset before Reg. Example: if the counter held
            ' 1, Time raises it to 2 and gives its three entries positions 3, 4 and 5.
            .Item(15).SubCommandsCollection = Time.InitializeTimeData()

            '---ver
            .Item(16).DisplayName = "OS version"
            .Item(16).FullName = "Display the operating system version number"
            .Item(16).SyntaxPosition = 1
            .Item(16).Switch = "Ver"

            .Item(16).Index = 16
            .Item(16).IsCommandRoot = True
            .Item(16).ExecuteOnDBLClick = True


            '---wdsutil
            .Item(17).DisplayName = "WDS utility"
            .Item(17).FullName = "windows deployment services utility - manage Windows Deployment Services server"
            .Item(17).SyntaxPosition = 1
            .Item(17).Switch = "Wdsutil"

            .Item(17).Index = 17
            .Item(17).IsCommandRoot = True
            .Item(17).IsProCommand = True
            .Item(17).SubCommandsCollection = WdsUtil.InitializeWdsUtilData()

            '---wecutil
            .Item(18).DisplayName = "WEC utility"
            .Item(18).FullName = "Windows Event Collector Utility. Create and manage subscriptions to events that are forwarded from remote computers, which support WS-Management protocol"
            .Item(18).SyntaxPosition = 1
            .Item(18).Switch = "Wecutil"

            .Item(18).Index = 18
            .Item(18).IsCommandRoot = True
            .Item(18).IsProCommand = True
            .Item(18).SubCommandsCollection = Wecutil.InitializeWecutilData()

            '---winsat
            .Item(19).DisplayName = "win sat"
            .Item(19).FullName = "assess various features, capabilities, and attributes of a computer running Windows Vista"
            .Item(19).SyntaxPosition = 1
            .Item(19).Switch = "Winsat"

            .Item(19).Index = 19
            .Item(19).IsCommandRoot = True

            '----- compmgmt.msc
            .Item(26).DisplayName = "Computer mgmt"
            .Item(26).FullName = "Computer management console"
            .Item(26).SyntaxPosition = 1
            .Item(26).Switch = "compmgmt.msc"
            .Item(26).ExecuteOnDBLClick = True

            .Item(26).Index = 26
            .Item(26).IsCommandRoot = True
            .Item(26).IsGUITool = True

            '------Programs and Features (appwiz.cpl)
            .Item(20).DisplayName = "Add/rem Progrms"
            .Item(20).FullName = "Add/Remove Programs"
            .Item(20).Description = " manage programs on your computer, add a new program, or change or remove an existing program"
            .Item(20).SyntaxPosition = 1
            ' The Switch holds a whole command with its argument, and at position 1 it starts the
            ' line as written. Event Viewer and Task Scheduler likewise carry /s inside their
            ' Switch.
            .Item(20).Switch = "Control.exe appwiz.cpl"

            .Item(20).Index = 20
            .Item(20).ExecuteOnDBLClick = True
            .Item(20).IsCommandRoot = True
            .Item(20).IsGUITool = True
            '----regedit
            .Item(21).DisplayName = "Reg edit"
            .Item(21).FullName = "Graphical registry editor"
            .Item(21).Description = "Graphical search and edit windows registry"
            .Item(21).SyntaxPosition = 1
            .Item(21).Switch = "Regedit"

            .Item(21).Index = 21
            .Item(21).ExecuteOnDBLClick = True
            .Item(21).IsCommandRoot = True
            .Item(21).IsGUITool = True

            '--- Event viewer
            .Item(22).DisplayName = "Event Viewer"
            .Item(22).FullName = ""
            .Item(22).Description = "View monitoring and troubleshooting messages from windows and other programs."
            .Item(22).SyntaxPosition = 1
            .Item(22).Switch = "eventvwr.msc /s"

            .Item(22).Index = 22
            .Item(22).ExecuteOnDBLClick = True
            .Item(22).IsCommandRoot = True
            .Item(22).IsGUITool = True
            '--- System configuration
            .Item(23).DisplayName = "System Config"
            .Item(23).FullName = "System Configuration"
            .Item(23).Description = "Perform advanced troubleshooting and system configuration"
            .Item(23).SyntaxPosition = 1
            .Item(23).Switch = "msconfig.exe"

            .Item(23).Index = 23
            .Item(23).ExecuteOnDBLClick = True
            .Item(23).IsCommandRoot = True
            .Item(23).IsGUITool = True

            '---task scheduler
            .Item(24).DisplayName = "Task Scheduler"
            .Item(24).FullName = "Task Scheduler"
            .Item(24).Description = "Schedule computer tasks to run automatically."
            .Item(24).SyntaxPosition = 1
            .Item(24).Switch = "taskschd.msc /s"

            .Item(24).Index = 24
            .Item(24).ExecuteOnDBLClick = True
            .Item(24).IsCommandRoot = True
            .Item(24).IsGUITool = True

            '--deployment
            .Item(25).DisplayName = "Deployment"
            .Item(25).FullName = "Windows Deployment Services"
            .Item(25).Description = "manage Windows Deployment Services. Windows Deployment Services is used to deploy the Windows operating system to network attached computers."
            .Item(25).SyntaxPosition = 1
            .Item(25).Switch = "Wdsmgmt.msc"

            .Item(25).Index = 25
            .Item(25).ExecuteOnDBLClick = True
            .Item(25).IsCommandRoot = True
            .Item(25).IsGUITool = True

        End With
    End Function

End Module
