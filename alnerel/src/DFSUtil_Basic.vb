''' <summary>
''' Builds the item trees for the basic commands and the client-side commands of the old syntax.
''' DFSUtil_Basic and DFSUtil_Client_Side produce menu levels: they raise globalNextSyntaxPosition_,
''' fill entries whose sub-menus come from further builders such as the view and packet-info
''' functions here, then lower it again. The view and packet-info builders produce leaf levels
''' marked IsEndOfBranch, holding option items plus a trailing help item; they read the counter
''' without changing it and place items relative to it. Every builder grows its array one slot at a
''' time with ReDim Preserve and sets Count to the last index plus one.
''' </summary>
Friend Module DFSUtil_Basic_View
    ''' <summary>
    ''' Fills the function's own return variable through the With block; with no Return statement,
    ''' that variable is what comes back at End Function.
    ''' </summary>
    Public Function InitializeDFSUtilBasicViewData() As MyCommandItemCollection
        'DFSUtil /View [/Domain] [/Dfs:DFSName] [/Api] [/Verbose] [/Databasic]
        With InitializeDFSUtilBasicViewData
            ' Leaf levels set this to False, while the menu builders in this file set it to True.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim im As MyCommandItem
            Dim i As Integer = -1
            ' Snapshot of the depth the caller raised; the items after the first three are
            ' positioned by offsets from it, while the first three use the live counter minus one.
            Dim dy As Integer = globalNextSyntaxPosition_

            i += 1
            ReDim Preserve .Item(i)
            ' The whole slot is replaced by the shared switch builder's result, so Index,
            ' SyntaxPosition and ExclusiveList must be set after this assignment or they would be
            ' overwritten.
            .Item(i) = _DFSUtil_DFSName_Shared_Switch.InitializeDFSUtilDFSNameSharedSwitchData()
            .Item(i).Index = i
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_ - 1
            ' The server and domain items below both list /root: as exclusive, and each of the
            ' three lists two switches of the group, so they form one choose-one group sharing a
            ' position one below the current depth.
            .Item(i).ExclusiveList = "/domain:-/server:-"


            i += 1
            ReDim Preserve .Item(i)
            .Item(i) = _DFSUtil_server_Shared_Switch.InitializeDFSUtilServerSharedSwitchData()
            .Item(i).Index = i
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_ - 1
            .Item(i).ExclusiveList = "/root:-/domain:-"

            ' Built through InitializeMyCommandItem so it starts from that function's defaults
            ' before the fields below are set.
            im = InitializeMyCommandItem()
            '.Switch is "/domain:"
            i += 1
            im.Index = i
            im.DisplayName = "Domain"
            im.Switch = "/domain:"
            im.ExclusiveList = "/root:-/server:-"
            ' Required and given a text box; the typed value is marked to be joined to the
            ' /domain: switch text and auto-quoted.
            im.IsRequired = True
            im.InputControlType = InputControlTypeEnum.TextBox
            im.AutoQuote = True
            im.ConcatenateTextValueToPrevText = True
            im.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            im.SyntaxPosition = globalNextSyntaxPosition_ - 1
            ' The array grows only after the item is filled, unlike the shared-switch items above;
            ' the order does not matter because the slot is assigned whole.
            ReDim Preserve .Item(i)
            .Item(i) = im

            'dy += 2 , DFSName is defined in DFSUtil_DFSName_Shared_Switches.vb
            'So we need to increment by 1 extra 
            im = InitializeMyCommandItem()
            i += 1
            ' Worked example: if the counter is 5 on entry, the first three items sit at 4, API at
            ' 7, Verbose at 8 and Help at 9.
            dy += 2

            im.Index = i
            im.DisplayName = "API"
            im.Switch = "/api"
            '"If /root is used, the command must also require that /api is not used and /domain and /dfs cannot be used; %2%, %3%, %4%, and %SN% do not apply"
            im.DependencyPolicies = "/root:^14~24"
            im.InputControlType = InputControlTypeEnum.CheckBox
            im.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            im.SyntaxPosition = dy
            ReDim Preserve .Item(i)
            .Item(i) = im

            'The previous item is API, its displayname is api and its switch also api
            im = InitializeMyCommandItem()
            i += 1
            dy += 1

            im.Index = i
            im.DisplayName = "Verbose"
            im.Switch = "/verbose"
            '"If /root is used, the command must also require that /api is not used and /domain and /dfs cannot be used; %2%, %3%, %4%, and %SN% do not apply"
            im.DependencyPolicies = "/root:^14~24"
            im.InputControlType = InputControlTypeEnum.CheckBox
            im.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            im.SyntaxPosition = dy
            ReDim Preserve .Item(i)
            .Item(i) = im


            ' Created with New rather than InitializeMyCommandItem, so only the fields set below
            ' differ from the type's plain defaults.
            Dim c As New MyCommandItem

            'INSERT HELP ITEM - 4.
            'Add help item at the end
            i += 1
            dy += 1
            c.Index = i
            c.DisplayName = "Help"
            c.Switch = "/?"
            c.ExecuteOnDBLClick = True
            c.PermanentBgColor = globalHelpItemBackgroundColoR_
            ' Flagged as the help item and run on double-click, placed one position after the last
            ' option.
            c.IsHelpItem = True
            c.SyntaxPosition = dy
            ReDim Preserve .Item(i)
            .Item(i) = c

            'Increase the i by 1 - as it is zero based even though no need
            .Count = i + 1
        End With
    End Function
End Module

Friend Module DFSUtil_Basic
    ''' <summary>
    ''' Menu level listing the basic commands; each entry hands off to its own builder for the
    ''' options shown once it is chosen.
    ''' </summary>
    Public Function InitializeDFSUtilBasicData() As MyCommandItemCollection
        With InitializeDFSUtilBasicData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1


            Dim i As Integer = -1
            ' Raised before any sub-builder runs, so the nested option lists, including the view
            ' builder above, compute their positions from this deeper value.
            globalNextSyntaxPosition_ += 1

            'Module: DFSUtil_Basic_AddFtRoot
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Add FT root"
            .Item(i).FullName = "Add Fault Tolerant Root"
            .Item(i).Description = "add new fault tolerant root to a namespace."
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Switch = "/addftroot"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = DFSUtil_Basic_AddFtRoot.InitializeDFSUtilBasicAddFtRootData()

            'Module: DFSUtil_Basic_AddStdRoot
            i += 1
            ReDim Preserve .Item(i)

            .Item(i).DisplayName = "Add std root"
            .Item(i).FullName = "Add Stand Alone Root"
            .Item(i).Description = "add new standalone root to a namespace."
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Switch = "/addstdroot"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = DFSUtil_Basic_AddStdRoot.InitializeDFSUtilBasicAddStdRootData()


            'Module: DFSUtil_Basic_Export
            i += 1
            ReDim Preserve .Item(i)

            .Item(i).DisplayName = "Export"
            .Item(i).Description = "export a namespace to a file"
            ' Export and View sit one position deeper than their siblings; with the counter at 3
            ' here, they land at 4 and the other entries at 3.
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_ + 1
            .Item(i).Switch = "/export"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = DFSUtil_Basic_Export.InitializeDFSUtilBasicExportData()

            'Module: DFSUtil_Basic_Import
            i += 1
            ReDim Preserve .Item(i)

            .Item(i).DisplayName = "Import"
            .Item(i).Description = "import a namespace from one root to another"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Index = i
            ' Import, Import root and Site name set no Switch here, unlike the other entries.
            .Item(i).SubCommandsCollection = DFSUtil_Basic_Import.InietializeDFSUtilBasicImportData()


            'Module: DFSUtil_Basic_ImportRoot
            i += 1
            ReDim Preserve .Item(i)

            .Item(i).DisplayName = "Import root"
            .Item(i).Description = "replicate one Distributed File System (DFS) namespace to another"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = DFSUtil_Basic_ImportRoot.InitializeDFSUtilBasicImportRootData()

            'Module: DFSUtil_Basic_RemFtRoot
            i += 1
            ReDim Preserve .Item(i)

            .Item(i).DisplayName = "Rem FT root"
            .Item(i).Description = "remove Distributed File System (DFS) fault tolerant roots from a namespace"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Switch = "/remftroot"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = DFSUtil_Basic_RemFtRoot.InitializeDFSUtilBasicRemFtRootData()

            'Module: DFSUtil_Basic_RemStdRoot
            i += 1
            ReDim Preserve .Item(i)

            .Item(i).DisplayName = "Rem std root"
            .Item(i).Description = "remove standalone roots from a namespace"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Switch = "/remstdroot"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = DFSUtil_Basic_RemStdRoot.InitializeDFSUtilBasicRemStdRootData()


            'Module: DFSUtil_Basic_SiteName
            i += 1
            ReDim Preserve .Item(i)

            .Item(i).DisplayName = "Site name"
            .Item(i).Description = "view the site information for the specified machine"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = DFSUtil_Basic_SiteName.InitializeDFSUtilBasicSiteNameData()

            'Module: DFSUtil_Basic_View
            i += 1
            ReDim Preserve .Item(i)

            .Item(i).DisplayName = "View"
            .Item(i).Description = "view Distributed File System (DFS) information"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_ + 1
            .Item(i).Switch = "/view"
            .Item(i).Index = i
            ' The view builder runs while the counter is still raised, so with the counter at 3
            ' its first three items land at 2, API at 5, Verbose at 6 and Help at 7.
            .Item(i).SubCommandsCollection = DFSUtil_Basic_View.InitializeDFSUtilBasicViewData()

            ' Undone before returning so the caller's siblings keep the caller's depth; nine
            ' entries give Count 9.
            globalNextSyntaxPosition_ -= 1

            .Count = i + 1

            Return InitializeDFSUtilBasicData
        End With
    End Function
End Module

Friend Module DFSUtil_ClientSide_PktInfo
    ''' <summary>
    ''' Leaf options for the Pkt info entry: an optional level value and a help item.
    ''' </summary>
    Public Function InitializeDFSUtilOldCliClientSidePktInfoData() As MyCommandItemCollection
        'DFSUTil /Pktinfo|/Pktflush|/Purgemupcache|/Spcinfo|/Spcflush [/Level:LevelNumber]
        With InitializeDFSUtilOldCliClientSidePktInfoData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim i As Integer = -1
            Dim c As MyCommandItem
            ' Positions start from the current counter without changing it: with the counter at 4,
            ' Level lands at 5 and Help at 6.
            Dim b As Integer = globalNextSyntaxPosition_
            c = InitializeMyCommandItem()
            i += 1
            b += 1
            c.Index = i
            c.DisplayName = "Level"
            c.Switch = "/level:"
            c.InputControlType = InputControlTypeEnum.TextBox
            ' Unlike the domain option in the view builder, Level is not marked required or
            ' auto-quoted.
            c.ConcatenateTextValueToPrevText = True
            c.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            c.SyntaxPosition = b
            ReDim Preserve .Item(i)
            .Item(i) = c

            'INSERT HELP ITEM - 4.
            'Add help item at the end
            Dim hp As New MyCommandItem
            i += 1
            b += 1
            hp.Index = i
            hp.DisplayName = "Help"
            hp.Switch = "/?"
            hp.ExecuteOnDBLClick = True
            hp.PermanentBgColor = globalHelpItemBackgroundColoR_
            hp.IsHelpItem = True
            hp.SyntaxPosition = b
            ReDim Preserve .Item(i)
            .Item(i) = hp

            'Increase the i by 1 - as it is zero based even though no need
            .Count = i + 1
        End With
    End Function
End Module

'DFSUtil [/Server:ServerName] /Pktinfo|/Pktflush|/Purgemupcache|/Spcinfo|/Spcflush [/Level:LevelNumber]
Friend Module DFSUtil_Client_Side
    ''' <summary>
    ''' Menu level for the client-side switches; all five entries run on double-click, and only Pkt
    ''' info has a sub-collection of further options.
    ''' </summary>
    Public Function InitializeDFSUtilOldCliClientSideData() As MyCommandItemCollection
        With InitializeDFSUtilOldCliClientSideData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1


            Dim i As Integer = -1
            ' Raised so the packet-info builder, called while this level is being filled, places
            ' its items one level deeper.
            globalNextSyntaxPosition_ += 1

            'DFSUtil_ClientSide_PktInfo.vb , Module: DFSUtil_ClientSide_PktInfo  
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Pkt info"
            .Item(i).Description = "show DFS internal information"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Switch = "/pktinfo"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).SubCommandsCollection = DFSUtil_ClientSide_PktInfo.InitializeDFSUtilOldCliClientSidePktInfoData()


            i += 1
            ReDim Preserve .Item(i)
            ' Entries from here on set no SubCommandsCollection, only a switch, a description and
            ' double-click execution.
            .Item(i).DisplayName = "Pkt flush"
            .Item(i).Description = "Flush the local DFS cached information"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Switch = "/pktflush"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Prge MUP cache"
            .Item(i).Description = "Flush the local DFS/MUP cached information"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Switch = "/purgemupcache"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Spc flush"
            .Item(i).Description = "Flush the local DFS cached information"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Switch = "/spcflush"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Spc info"
            .Item(i).Description = "show DFS internal information"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Switch = "/spcinfo"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True

            ' Restored before Count is set; five entries give Count 5.
            globalNextSyntaxPosition_ -= 1
            .Count = i + 1

            Return InitializeDFSUtilOldCliClientSideData
        End With
    End Function
End Module
