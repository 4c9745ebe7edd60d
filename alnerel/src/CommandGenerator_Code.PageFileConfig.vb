' Builds the fixed option tree for the page file configuration command as nested
' MyCommandItemCollection values. The root holds four sub-commands, and each one's
' SubCommandsCollection comes from one of the leaf builders below. Every builder follows the same
' pattern: it preallocates a 26-slot Item array, appends items with a running index that is both
' their Index and their array slot, then trims the array and sets Count. Each leaf starts with the
' three shared system, user and password items from the _Bootcfg_* modules and ends with a Help
' item. The leaf's own items get SyntaxPosition values counting up from 8.
#Region "page file configuration"
Module PageFileConfig
    ''' <summary>
    ''' Returns the root collection with Change, Create, Delete and Query at indexes 0 to 3. Each
    ''' child collection is built here as well, so one call constructs the whole tree, leaves
    ''' included.
    ''' </summary>
    Public Function InitializePageFileCfgData() As MyCommandItemCollection
        Dim lvData As New MyCommandItemCollection
        ' Preallocates slots 0 to 25. Storing a 27th item before the trim below would throw
        ' IndexOutOfRangeException, so this bound has to grow if the list ever gets longer.
        ReDim lvData.Item(25)

        ' Only the root sets this True; every leaf collection below sets it False.
        lvData.ExtractDataOfSelectedItemOnly = True
        '-------------------------------
        lvData.CurrentlySelectedItemIndex = -1
        '-------------------------------
        Dim lvDATAITEM As MyCommandItem = Nothing
        Dim lvIndex As Integer = -1
        ' All four sub-commands share position 2, unlike leaf items, which each get their own
        ' increasing position.
        Dim lvSyntaxPosition As Integer = 2
        '**********************************************************
        lvDATAITEM = InitializeMyCommandItem()
        ' lvIndex is raised before use, so starting from -1 the first item gets 0. The same value
        ' is then used as both Index and array slot, keeping the two equal.
        lvIndex += 1
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "Change"
            .Switch = "/change"
            ' The child tree is built here while the parent item is filled in, so it exists before
            ' the item is stored.
            .SubCommandsCollection = InitializePageFileCfgChangeData()
            .SyntaxPosition = lvSyntaxPosition
        End With
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM
        '**********************************************************
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "Create"
            .Switch = "/create"
            .SubCommandsCollection = InitializePageFileCfgCreateData()
            .SyntaxPosition = lvSyntaxPosition
        End With
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM
        '**********************************************************
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "Delete"
            .Switch = "/delete"
            .SubCommandsCollection = InitializePageFileCfgDeleteData()
            .SyntaxPosition = lvSyntaxPosition
        End With
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM
        '**********************************************************
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "Query"
            .Switch = "/query"
            ' Query is the only top-level sub-command flagged to run on double-click; the other
            ' three have only their SubCommandsCollection.
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = InitializePageFileCfgQueryData()
            .SyntaxPosition = lvSyntaxPosition
        End With
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM
        '**********************************************************
        ReDim Preserve lvData.Item(lvIndex)
        lvData.Count = lvIndex + 1
        Return lvData
    End Function
End Module
#End Region


#Region "page file configuration---->create"
Module PageFileCfg_Create
    ''' <summary>
    ''' Builds the Create leaf: the shared items at indexes 0 to 2, then /I, /M, /SYS and /VO at 3
    ''' to 6, and Help at 7.
    ''' </summary>
    Public Function InitializePageFileCfgCreateData() As MyCommandItemCollection
        Dim lvData As New MyCommandItemCollection
        ReDim lvData.Item(25)

        lvData.ExtractDataOfSelectedItemOnly = False
        '-------------------------------
        lvData.CurrentlySelectedItemIndex = -1
        ' Marks this collection as a branch end; none of its items is given a
        ' SubCommandsCollection.
        lvData.IsEndOfBranch = True
        '-------------------------------
        Dim lvDATAITEM As MyCommandItem = Nothing
        Dim lvIndex As Integer = -1
        ' Starts at 7 and is raised before each of this builder's own items, giving /I 8, /M 9,
        ' /SYS 10, /VO 11 and Help 12. The three shared items keep whatever SyntaxPosition their
        ' own builders assign.
        Dim lvSyntaxPosition As Integer = 7
        '----------------------------
        lvIndex += 1
        ' Slots 0 to 2 are filled straight from the shared builders' results, without this code
        ' setting their Index.
        lvData.Item(lvIndex) = _Bootcfg_System_Shared_Switch.InitializeBootcfgSystemSharedSwitchData()
        '----------------------------
        lvIndex += 1
        lvData.Item(lvIndex) = _Bootcfg_User_Shared_Switch.InitializeBootcfgUserSharedSwitchData()
        '----------------------------
        lvIndex += 1
        lvData.Item(lvIndex) = _Bootcfg_Password_Shared_Switch.InitializeBootcfgPasswordSharedSwitchData()
        '----------------------------

        '**********************************************************
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        lvSyntaxPosition += 1
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "Initial Size"
            .Switch = "/I"
            ' ExclusiveList is a dash-delimited list of switches in this same collection. /I and
            ' /M each name /SYS, and /SYS names both /M and /I, so the pairing is declared from
            ' both sides and both sides must be edited together.
            .ExclusiveList = "-/SYS-"
            ' /I, /M and /SYS are all flagged required while their exclusive lists set /SYS
            ' against the two size switches.
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lvSyntaxPosition
        End With
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM
        '**********************************************************
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        lvSyntaxPosition += 1
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "Maximum Size"
            .Switch = "/M"
            .ExclusiveList = "-/SYS-"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lvSyntaxPosition
        End With
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM
        '**********************************************************
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        lvSyntaxPosition += 1
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "System Managed"
            .Switch = "/SYS"
            .ExclusiveList = "-/M-/I-"
            .IsRequired = True
            ' A check box, because /SYS is written without a value, while the size switches take
            ' typed text.
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lvSyntaxPosition
        End With
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM
        '**********************************************************
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        lvSyntaxPosition += 1
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "Volume Letter(s)"
            ' /VO has no exclusive list, so it applies alongside either the size switches or /SYS.
            .Switch = "/VO"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lvSyntaxPosition
        End With
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM
        '*********************************************************
        lvSyntaxPosition += 1
        ' Created with New rather than InitializeMyCommandItem, so besides the type's own defaults
        ' only the fields set in this block are given values. IsHelpItem and the help background
        ' colour set it apart from the option items.
        Dim lvHelpDataItem As New MyCommandItem
        lvIndex += 1
        With lvHelpDataItem
            .Index = lvIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = lvSyntaxPosition
        End With
        lvData.Item(lvHelpDataItem.Index) = lvHelpDataItem
        '*********************************************************
        ReDim Preserve lvData.Item(lvIndex)
        lvData.Count = lvIndex + 1
        Return lvData
    End Function
End Module
#End Region


#Region "page file configuration---->change"
Module PageFileCfg_Change
    ''' <summary>
    ''' Produces exactly the same items, switches, exclusive lists and positions as the Create
    ''' builder, so a change to one list has to be repeated in the other.
    ''' </summary>
    Public Function InitializePageFileCfgChangeData() As MyCommandItemCollection
        Dim lvData As New MyCommandItemCollection
        ReDim lvData.Item(25)

        lvData.ExtractDataOfSelectedItemOnly = False
        '-------------------------------
        lvData.CurrentlySelectedItemIndex = -1
        lvData.IsEndOfBranch = True
        '-------------------------------
        Dim lvDATAITEM As MyCommandItem = Nothing
        Dim lvIndex As Integer = -1
        ' Same numbering as Create: own items at positions 8 to 11 and Help at 12.
        Dim lvSyntaxPosition As Integer = 7
        '----------------------------
        lvIndex += 1
        lvData.Item(lvIndex) = _Bootcfg_System_Shared_Switch.InitializeBootcfgSystemSharedSwitchData()
        '----------------------------
        lvIndex += 1
        lvData.Item(lvIndex) = _Bootcfg_User_Shared_Switch.InitializeBootcfgUserSharedSwitchData()
        '----------------------------
        lvIndex += 1
        lvData.Item(lvIndex) = _Bootcfg_Password_Shared_Switch.InitializeBootcfgPasswordSharedSwitchData()
        '----------------------------
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        lvSyntaxPosition += 1
        ' Items 3 to 6 mirror Create one for one, including the /I, /M and /SYS exclusive lists.
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "Initial Size"
            .Switch = "/I"
            .ExclusiveList = "-/SYS-"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lvSyntaxPosition
        End With
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM
        '**********************************************************
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        lvSyntaxPosition += 1
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "Maximum Size"
            .Switch = "/M"
            .ExclusiveList = "-/SYS-"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lvSyntaxPosition
        End With
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM
        '**********************************************************
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        lvSyntaxPosition += 1
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "System Managed"
            .Switch = "/SYS"
            .ExclusiveList = "-/M-/I-"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lvSyntaxPosition
        End With
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM
        '**********************************************************
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        lvSyntaxPosition += 1
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "Volume Letter(s)"
            .Switch = "/VO"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lvSyntaxPosition
        End With
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM
        '*********************************************************
        lvSyntaxPosition += 1
        Dim lvHelpDataItem As New MyCommandItem
        lvIndex += 1
        With lvHelpDataItem
            .Index = lvIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = lvSyntaxPosition
        End With
        lvData.Item(lvHelpDataItem.Index) = lvHelpDataItem
        '*********************************************************
        ReDim Preserve lvData.Item(lvIndex)
        lvData.Count = lvIndex + 1
        Return lvData
    End Function
End Module
#End Region


#Region "page file configuration---->query"
Module PageFileCfg_Query
    ''' <summary>
    ''' Builds the Query leaf: the shared items, then /FO as a combo box at index 3, /NH as a check
    ''' box at 4, and Help at 5. Their positions are 8, 9 and 10.
    ''' </summary>
    Public Function InitializePageFileCfgQueryData() As MyCommandItemCollection
        Dim lvData As New MyCommandItemCollection
        ReDim lvData.Item(25)

        lvData.ExtractDataOfSelectedItemOnly = False
        '-------------------------------
        lvData.CurrentlySelectedItemIndex = -1
        lvData.IsEndOfBranch = True
        '-------------------------------
        Dim lvDATAITEM As MyCommandItem = Nothing
        Dim lvIndex As Integer = -1
        Dim lvSyntaxPosition As Integer = 7
        '----------------------------
        lvIndex += 1
        lvData.Item(lvIndex) = _Bootcfg_System_Shared_Switch.InitializeBootcfgSystemSharedSwitchData()
        '----------------------------
        lvIndex += 1
        lvData.Item(lvIndex) = _Bootcfg_User_Shared_Switch.InitializeBootcfgUserSharedSwitchData()
        '----------------------------
        lvIndex += 1
        lvData.Item(lvIndex) = _Bootcfg_Password_Shared_Switch.InitializeBootcfgPasswordSharedSwitchData()
        '----------------------------
        '**********************************************************
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        lvSyntaxPosition += 1
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "Output Format"
            .Switch = "/FO"
            ' Count 3 matches ReDim Item(2), which gives the three slots 0 to 2; both must change
            ' together when a format is added.
            .ComboBoxItems.Count = 3
            ReDim .ComboBoxItems.Item(2)
            ' DisplayName is the text shown in the list, and Switch holds the value written for
            ' it: TABLE, LIST or CSV.
            .ComboBoxItems.Item(0).DisplayName = "Table"
            .ComboBoxItems.Item(0).Switch = "TABLE"
            .ComboBoxItems.Item(1).DisplayName = "List"
            .ComboBoxItems.Item(1).Switch = "LIST"
            .ComboBoxItems.Item(2).DisplayName = "CSV"
            .ComboBoxItems.Item(2).Switch = "CSV"
            .InputControlType = InputControlTypeEnum.ComboBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lvSyntaxPosition
        End With
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM
        '**********************************************************
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        lvSyntaxPosition += 1
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "No ColumnHeader"
            .Switch = "/NH"
            ' A check box, because /NH takes no value.
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lvSyntaxPosition
        End With
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM
        '*********************************************************
        Dim lvHelpDataItem As New MyCommandItem
        lvIndex += 1
        lvSyntaxPosition += 1
        With lvHelpDataItem
            .Index = lvIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = lvSyntaxPosition
        End With
        lvData.Item(lvHelpDataItem.Index) = lvHelpDataItem
        '*********************************************************
        ReDim Preserve lvData.Item(lvIndex)
        lvData.Count = lvIndex + 1
        Return lvData
    End Function
End Module
#End Region


#Region "page file configuration----> delete"
Module PageFileCfg_Delete
    ''' <summary>
    ''' Builds the Delete leaf, which needs only the volume: the shared items at indexes 0 to 2, /VO
    ''' at 3 with position 8, and Help at 4 with position 9.
    ''' </summary>
    Public Function InitializePageFileCfgDeleteData() As MyCommandItemCollection
        Dim lvData As New MyCommandItemCollection
        ReDim lvData.Item(25)

        lvData.ExtractDataOfSelectedItemOnly = False
        '-------------------------------
        lvData.CurrentlySelectedItemIndex = -1
        lvData.IsEndOfBranch = True
        '-------------------------------
        Dim lvDATAITEM As MyCommandItem = Nothing
        Dim lvIndex As Integer = -1
        Dim lvSyntaxPosition As Integer = 7
        '----------------------------
        lvIndex += 1
        lvData.Item(lvIndex) = _Bootcfg_System_Shared_Switch.InitializeBootcfgSystemSharedSwitchData()
        '----------------------------
        lvIndex += 1
        lvData.Item(lvIndex) = _Bootcfg_User_Shared_Switch.InitializeBootcfgUserSharedSwitchData()
        '----------------------------
        lvIndex += 1
        lvData.Item(lvIndex) = _Bootcfg_Password_Shared_Switch.InitializeBootcfgPasswordSharedSwitchData()
        '----------------------------
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        lvSyntaxPosition += 1
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "Volume Letter(s)"
            .Switch = "/VO"
            ' Unlike Create and Change, this leaf has no size switches, so /VO is the only
            ' required option declared here.
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lvSyntaxPosition
        End With
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM
        '*********************************************************
        lvSyntaxPosition += 1
        Dim lvHelpDataItem As New MyCommandItem
        lvIndex += 1
        With lvHelpDataItem
            .Index = lvIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = lvSyntaxPosition
        End With
        lvData.Item(lvHelpDataItem.Index) = lvHelpDataItem
        '*********************************************************
        ReDim Preserve lvData.Item(lvIndex)
        ' lvIndex ends at 4, giving five slots and Count 5.
        lvData.Count = lvIndex + 1
        Return lvData
    End Function
End Module
#End Region
