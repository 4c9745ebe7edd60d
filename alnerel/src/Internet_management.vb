''' <summary>
''' Builds the top-level list of internet management tools. Some entries are command-line tools
''' whose subCommandsCollection comes from their own initializer functions. Others are GUI tools
''' that carry only a launch target in switch, plus executeOnDBLClick and isGUITool. The array grows
''' one entry at a time, and Count is set once at the end from the last index. The result is
''' returned to the caller.
''' </summary>
Module Internet_management
#Region "Global variable: InternetMgmtToolsVirtualListviewTrEE_"
    ''' <summary>
    ''' Has the same collection type that the function below builds, but that function returns its
    ''' result and never writes to this field.
    ''' </summary>
    Public InternetMgmtToolsVirtualListviewTrEE_ As myCommandItemCollection
#End Region
#Region "InitializeInternetMgmtToolsVirtualListviewTrEE_Items"
    Public Function InitializeInternetMgmtToolsVirtualListviewTrEE_Items() As myCommandItemCollection
        Dim tempInternetMgmtToolsVirtualListviewTrEE_ As myCommandItemCollection
        Dim i As Integer
        Dim syntaxPosition As Integer
        ' syntaxPosition stays 1 for every entry, since all of them are top-level commands.
        syntaxPosition = 1
        ' Starting at -1 means each i = i + 1 before ReDim Preserve yields the next free slot, so
        ' the first entry lands at 0.
        i = -1
        With tempInternetMgmtToolsVirtualListviewTrEE_
            .ExtractDataOfSelectedItemOnly = True
            .currentlySelectedItemIndex = -1
            i = i + 1
            ' ReDim Preserve grows the array by one element and keeps the entries already filled;
            ' the index stored in each entry equals its position.
            ReDim Preserve tempInternetMgmtToolsVirtualListviewTrEE_.Item(0 To i)
            .Item(i).displayName = "Convert log"
            .Item(i).description = "Convert Log Files to NCSA Format"
            .Item(i).syntaxPosition = syntaxPosition
            .Item(i).switch = "ConvLog"
            .Item(i).index = i
            .Item(i).isCommandRoot = True
            ' Command-line entries get their subtree from an initializer call, while the GUI
            ' entries below set none.
            .Item(i).subCommandsCollection = InitializeConvLogData()

            i = i + 1
            ReDim Preserve tempInternetMgmtToolsVirtualListviewTrEE_.Item(0 To i)
            .Item(i).displayName = "Bits admin"
            .Item(i).fullName = "Background Intelligent Transfer Service Administration Utility"
            .Item(i).description = "create and monitor download or upload jobs"
            .Item(i).syntaxPosition = syntaxPosition
            .Item(i).switch = "Bitsadmin"
            .Item(i).index = i
            .Item(i).isCommandRoot = True
            ' isProCommand is set only here and on the IIS commands entry.
            .Item(i).isProCommand = True
            .Item(i).subCommandsCollection = InitializeBitsAdminData()


            i = i + 1
            ReDim Preserve tempInternetMgmtToolsVirtualListviewTrEE_.Item(0 To i)
            .Item(i).displayName = "CMSTP"
            .Item(i).fullName = "Connection Manager Service Profile Installer"
            .Item(i).description = "Install or remove a Connection Manager service profile"
            .Item(i).syntaxPosition = syntaxPosition
            .Item(i).switch = "Cmstp"
            .Item(i).index = i
            .Item(i).isCommandRoot = True
            ' CMSTP is the only command-line entry in this list that also has executeOnDBLClick,
            ' alongside its subcommand collection.
            .Item(i).executeOnDBLClick = True
            .Item(i).subCommandsCollection = InitializeCmstpData()

            i = i + 1
            ReDim Preserve tempInternetMgmtToolsVirtualListviewTrEE_.Item(0 To i)
            .Item(i).displayName = "HTTP cfg"
            .Item(i).description = "Add, query and delete SSL certificate meta-information, namespace reservations, and Internet Protocol (IP) addresses in the IP Listen List"
            .Item(i).syntaxPosition = syntaxPosition
            .Item(i).switch = "Httpcfg"
            .Item(i).index = i
            .Item(i).isCommandRoot = True
            .Item(i).subCommandsCollection = InitializeHttpcfgData()

            i = i + 1
            ReDim Preserve tempInternetMgmtToolsVirtualListviewTrEE_.Item(0 To i)
            .Item(i).displayName = "IAS"
            .Item(i).fullName = "Internet Authentication Service"
            .Item(i).description = "authenticate, authorize, and account for dial-up, VPN, wireless and ethernet connections"
            .Item(i).syntaxPosition = syntaxPosition
            .Item(i).switch = "Ias.msc"
            .Item(i).index = i
            .Item(i).isCommandRoot = True
            .Item(i).executeOnDBLClick = True
            ' The .msc, .exe and .cpl targets in switch are launched as GUI tools, so these
            ' entries need no subcommands.
            .Item(i).isGUITool = True

            i = i + 1
            ReDim Preserve tempInternetMgmtToolsVirtualListviewTrEE_.Item(0 To i)
            .Item(i).displayName = "IIS 6.0 Manager"
            .Item(i).fullName = "Internet Information Services (IIS) 6.0 Manager"
            .Item(i).description = "configure IIS6"
            .Item(i).syntaxPosition = syntaxPosition
            .Item(i).switch = "InetMgr6.exe"
            .Item(i).index = i
            .Item(i).isCommandRoot = True
            .Item(i).executeOnDBLClick = True
            .Item(i).isGUITool = True

            i = i + 1
            ReDim Preserve tempInternetMgmtToolsVirtualListviewTrEE_.Item(0 To i)
            .Item(i).displayName = "IIS commands"
            .Item(i).fullName = "Internet Information Services Commands"
            .Item(i).description = "host and manage Web pages on the Internet or an intranet"
            .Item(i).syntaxPosition = syntaxPosition
            ' This entry sets no switch and no isCommandRoot; it only groups the subtree returned
            ' by IIS.InitializeIISData.
            .Item(i).index = i
            .Item(i).isProCommand = True
            .Item(i).subCommandsCollection = IIS.InitializeIISData

            i = i + 1
            ReDim Preserve tempInternetMgmtToolsVirtualListviewTrEE_.Item(0 To i)
            .Item(i).displayName = "IIS manager"
            .Item(i).fullName = "Internet Information Services Management Console"
            .Item(i).description = "host and manage Web pages on the Internet or an intranet. configure, control, and troubleshoot IIS and ASP.NET."
            .Item(i).syntaxPosition = syntaxPosition
            .Item(i).switch = "InetMgr.exe"
            .Item(i).index = i
            .Item(i).isCommandRoot = True
            .Item(i).executeOnDBLClick = True
            .Item(i).isGUITool = True

            i = i + 1
            ReDim Preserve tempInternetMgmtToolsVirtualListviewTrEE_.Item(0 To i)
            .Item(i).displayName = "UDDI services"
            .Item(i).fullName = "Universal Description, Discovery, and Integration services"
            .Item(i).description = "UDDI Services Administration Component"
            .Item(i).syntaxPosition = syntaxPosition
            ' The switch holds both the console file and its /s argument in one string.
            .Item(i).switch = "uddi.msc /s"
            .Item(i).index = i
            .Item(i).isCommandRoot = True
            .Item(i).executeOnDBLClick = True
            .Item(i).isGUITool = True

            i = i + 1
            ReDim Preserve tempInternetMgmtToolsVirtualListviewTrEE_.Item(0 To i)
            .Item(i).displayName = "Internet options"
            ' This entry sets fullName but no description.
            .Item(i).fullName = "change various internet settings"
            .Item(i).syntaxPosition = syntaxPosition
            .Item(i).switch = "Inetcpl.cpl"
            .Item(i).index = i
            .Item(i).isCommandRoot = True
            .Item(i).executeOnDBLClick = True
            .Item(i).isGUITool = True

            i = i + 1
            ReDim Preserve tempInternetMgmtToolsVirtualListviewTrEE_.Item(0 To i)
            .Item(i).displayName = "POP3 manager"
            .Item(i).fullName = "POP3 Service Managememt Console"
            .Item(i).description = "configure Post Office Protocol 3 (POP3) Service"
            .Item(i).syntaxPosition = syntaxPosition
            .Item(i).switch = "P3server.msc"
            .Item(i).index = i
            .Item(i).isCommandRoot = True
            .Item(i).executeOnDBLClick = True
            .Item(i).isGUITool = True

            ' After eleven entries the last i is 10, so Count becomes 11 and equals the array
            ' length.
            .Count = i + 1
        End With
        ' The temporary collection is the return value; the module field above is not assigned
        ' here.
        InitializeInternetMgmtToolsVirtualListviewTrEE_Items = tempInternetMgmtToolsVirtualListviewTrEE_
    End Function
#End Region
End Module
