''' <summary>
''' Builds the "IIS commands" submenu as a myCommandItemCollection of nine command-root entries, one
''' per IIS command-line tool. Each entry's switch is the tool's executable name, and its child list
''' comes from that tool's own module initializer, called while the entry is filled in. Building
''' this menu therefore builds the whole IIS branch beneath it in one pass.
''' ExtractDataOfSelectedItemOnly is True here, while leaf lists such as IIS_WebSite_Pause set it
''' False.
''' </summary>
Module IIS
    ''' <summary>
    ''' Submenu of the nine IIS command-line tools under the "IIS commands" entry. ReDim .Item(8)
    ''' gives slots 0 to 8, so Count is 9. Adding a tool means raising both numbers and setting
    ''' index to the new slot.
    ''' </summary>
    Public Function InitializeIISData() As myCommandItemCollection
        ' With on the function name works on the implicit return variable, so the fields written
        ' below are the value handed back without an explicit Return.
        With InitializeIISData
            ' ReDim without Preserve starts a fresh array, so any field not assigned below keeps
            ' its default; for example, executeOnDBLClick stays False on every slot except 0 and
            ' 6.
            ReDim .Item(8)
            .Count = 9
            .ExtractDataOfSelectedItemOnly = True
            ' A value of -1 starts the menu with no entry chosen; the leaf lists start from the
            ' same value.
            .currentlySelectedItemIndex = -1

            .Item(0).displayName = "Application"
            .Item(0).description = "Report the process identifiers (PIDs) of currently running w3pwp.exe processes serving a particular application pool."
            .Item(0).switch = "Iisapp"
            ' Each tool is its own command root at syntax position 1, because the parent entry has
            ' no switch. The tool name starts the command line.
            .Item(0).syntaxPosition = 1
            ' Each index equals the entry's array slot, and the same holds for slots 1 to 8, so
            ' reordering tools means renumbering both together.
            .Item(0).index = 0
            ' Application and Reset are the only tools here that run on double-click.
            .Item(0).executeOnDBLClick = True
            .Item(0).isCommandRoot = True
            ' The child initializer runs at this moment, so the Application branch exists as soon
            ' as this entry is built.
            .Item(0).subCommandsCollection = IIS_Application.InitializeIISApplicationData

            .Item(1).displayName = "Backup"
            .Item(1).description = "Create and manage backup copies of the IIS configuration (metabase and schema)"
            .Item(1).switch = "Iisback"
            .Item(1).syntaxPosition = 1
            .Item(1).index = 1
            .Item(1).isCommandRoot = True
            .Item(1).subCommandsCollection = IIS_Backup.InitializeIISBackupData

            .Item(2).displayName = "Config"
            .Item(2).description = "Import and export elements of IIS metabase or copy the entire IIS configuration (metabase and schema) to another computer to replicate a configuration"
            .Item(2).switch = "Iiscnfg"
            .Item(2).syntaxPosition = 1
            .Item(2).index = 2
            .Item(2).isCommandRoot = True
            .Item(2).subCommandsCollection = IIS_Config.InitializeIISConfigData

            .Item(3).displayName = "Extensions"
            .Item(3).description = "Configure and manage Web service extensions, applications, and individual files on servers running Windows Server 2003 with IIS "
            .Item(3).switch = "Iisext"
            .Item(3).syntaxPosition = 1
            .Item(3).index = 3
            .Item(3).isCommandRoot = True
            .Item(3).subCommandsCollection = IIS_Extensions.InitializeIISExtensionsData

            .Item(4).displayName = "FTP site"
            .Item(4).description = "Create, delete, and list FTP sites on local and remote servers running Windows Server 2003 with IIS"
            .Item(4).switch = "Iisftp"
            .Item(4).syntaxPosition = 1
            .Item(4).index = 4
            .Item(4).isCommandRoot = True
            .Item(4).subCommandsCollection = IIS_FTPSite.InitializeIISFTPSiteData

            .Item(5).displayName = "FTP directory"
            .Item(5).description = "Create, delete, and display virtual directories on FTP sites of servers running Windows Server 2003 with IIS"
            .Item(5).switch = "Iisftpdr"
            .Item(5).syntaxPosition = 1
            .Item(5).index = 5
            .Item(5).isCommandRoot = True
            .Item(5).subCommandsCollection = IIS_FTPDirectory.InitializeIISFTPDirectoryData

            .Item(6).displayName = "Reset"
            .Item(6).description = "restart Internet Information Services (IIS) "
            .Item(6).switch = "Iisreset"
            .Item(6).syntaxPosition = 1
            .Item(6).index = 6
            .Item(6).isCommandRoot = True
            .Item(6).executeOnDBLClick = True
            ' On this entry executeOnDBLClick is set after isCommandRoot rather than before it, as
            ' on slot 0. The order of these assignments has no effect because each writes a
            ' separate field.
            .Item(6).subCommandsCollection = IIS_Reset.InitializeIISResetData

            .Item(7).displayName = "Virtual directory"
            .Item(7).description = "Create and delete virtual directories of Web sites on servers running Windows Server 2003 with IIS "
            .Item(7).switch = "Iisvdir"
            .Item(7).syntaxPosition = 1
            .Item(7).index = 7
            .Item(7).isCommandRoot = True
            .Item(7).subCommandsCollection = IIS_VirtualDirectory.InitializeIISVirtualDirectoryData

            .Item(8).displayName = "Web site"
            .Item(8).description = "Create, delete, start, stop, pause, and list Web sites on servers running Windows Server 2003 with IIS"
            .Item(8).switch = "Iisweb"
            .Item(8).syntaxPosition = 1
            .Item(8).index = 8
            .Item(8).isCommandRoot = True
            ' Slot 8 is the last slot that ReDim .Item(8) allows. Writing .Item(9) for a tenth
            ' tool would raise an index-out-of-range error unless the ReDim bound and Count are
            ' raised first.
            .Item(8).subCommandsCollection = IIS_WebSite.InitializeIISWebSiteData
        End With
    End Function
End Module
