Option Explicit On

''' <summary>
''' Builds the catalogue of directory administration tools held in the shared
''' ADCommandsVirtualListviewTrEE_ field: a fixed 42-slot top level whose entries may carry a nested
''' list of sub-commands. InitializeADCommandsListvieTreE_Items sizes the list and then steps one
''' counter through the slots. It fills each slot either field by field in place, or by building a
''' scratch item from InitializeMyCommandItem and copying it in whole. Thirty of the nested lists
''' are returned by per-tool initializers. The CSVDE entry and the six DS sub-commands instead pass
''' their top-level slot number to an initializer, and each of those calls comes after that slot's
''' own fields are written.
''' </summary>
Module ADCommandsDeclarationsModule
    ''' <summary>
    ''' Module-wide list of the 42 top-level catalogue entries. Each slot's Index equals its
    ''' position, and tools with sub-commands carry their own nested collection.
    ''' </summary>
    Public ADCommandsVirtualListviewTrEE_ As MyCommandItemCollection


#Region "AD Commands Tree"
    ''' <summary>
    ''' Fills ADCommandsVirtualListviewTrEE_ with 42 entries in display order. Each block advances
    ''' ii by exactly one before writing, so the first entry lands at 0 and the last at 41. Adding,
    ''' removing or reordering a block shifts every later Index automatically, but the array bound
    ''' and Count above must be changed to match.
    ''' </summary>
    Public Function InitializeADCommandsListvieTreE_Items() As MyCommandItemCollection
        ' Starts at -1 because every entry block increments ii before using it; the first
        ' increment gives 0.
        Dim ii As Int32 = -1
        ' One scratch item is reused for every whole-item entry. Its New value never reaches the
        ' list, because each block that uses AppData first reassigns it from
        ' InitializeMyCommandItem.
        Dim AppData As New MyCommandItem
        ' The ReDim has no Preserve, so it discards anything the list held; calling this function
        ' again rebuilds the catalogue from scratch rather than appending to it. The bound of 41
        ' and the Count of 42 must both match the number of ii += 1 blocks below. A 43rd block
        ' would index past the end of the array and raise IndexOutOfRangeException.
        With ADCommandsVirtualListviewTrEE_
            'listview content collection
            ReDim .Item(0 To 41)
            ' Count is set by hand rather than read from the array, so it has to stay equal to the
            ' array length: upper bound 41 plus one gives 42.
            .Count = 42
            ' The DS commands nested list further down sets this same flag to True, so both levels
            ' built in this function share the setting.
            .ExtractDataOfSelectedItemOnly = True
            ' -1 lies outside the valid range 0 to 41, so no entry starts out selected.
            .CurrentlySelectedItemIndex = -1
        End With
        '
        ii += 1
        ' Entries written field by field into Item(ii) rely on the element already existing after
        ' the ReDim, which holds when MyCommandItem is a Structure. Only the fields named here
        ' change, and the rest keep their default values.
        ADCommandsVirtualListviewTrEE_.Item(ii).DisplayName = _
        "ACL diag"
        ' FullName is the long title paired with the short DisplayName. Net and DSA main never
        ' assign it, so they keep whatever their fresh starting item held.
        ADCommandsVirtualListviewTrEE_.Item(ii).FullName = _
        "Access Control Lists Diagnostics"
        ' Description text is stored exactly as written, including the leading or trailing spaces
        ' that some later entries have, such as DFS utility. Nothing in this function trims it.
        ADCommandsVirtualListviewTrEE_.Item(ii).Description = _
        "detects and reports discrepancies in the access control lists (ACLs) of objects in Active Directory"
        ' Every top-level block sets SyntaxPosition explicitly, and forty-one of them write 1. No
        ' top-level entry relies on the default value of this field.
        ADCommandsVirtualListviewTrEE_.Item(ii).SyntaxPosition = 1
        ' Command-line entries store a bare tool name in Switch, for example Acldiag. The
        ' whole-item GUI entries store a file name with its extension, such as adsiedit.msc or
        ' Ldp.exe.
        ADCommandsVirtualListviewTrEE_.Item(ii).Switch = _
        "Acldiag"
        ' Index always mirrors the slot number here, so looking an entry up by its Index or by its
        ' array position gives the same item.
        ADCommandsVirtualListviewTrEE_.Item(ii).Index = ii
        ADCommandsVirtualListviewTrEE_.Item(ii).IsCommandRoot = True
        ' IsProCommand is assigned on thirteen top-level entries in all. Field-by-field entries
        ' that skip it keep the default, and whole-item entries that skip it keep the value
        ' InitializeMyCommandItem supplied.
        ADCommandsVirtualListviewTrEE_.Item(ii).IsProCommand = True
        ' The sub-command list comes from the tool's own initializer and is stored as this entry's
        ' SubCommandsCollection, which gives the tree a second level under the tool.
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection = _
        ACLDiag.InitializeACLDiagData()
        ' 
        ii += 1
        ' AD Prep follows the same field-by-field pattern as ACL diag but never assigns
        ' IsProCommand, so slot 1 keeps the default for that flag.
        ADCommandsVirtualListviewTrEE_.Item(ii).DisplayName = _
        "AD Prep"
        ADCommandsVirtualListviewTrEE_.Item(ii).FullName = _
        "Active Directory Preparation"
        ADCommandsVirtualListviewTrEE_.Item(ii).Description = _
        "Extends the Active Directory® schema and updates permissions as necessary to prepare a forest and domain for a domain controller that runs the Windows Server® 2008 operating system"
        ADCommandsVirtualListviewTrEE_.Item(ii).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).Switch = _
        "Adprep"
        ADCommandsVirtualListviewTrEE_.Item(ii).Index = ii
        ADCommandsVirtualListviewTrEE_.Item(ii).IsCommandRoot = True
        ' This assignment replaces the default value the ReDim left in slot 1's
        ' SubCommandsCollection with the list the ADPrep initializer builds.
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection = _
        ADPrep.InitializeADPrepData()
        ' 
        ii += 1
        ' GUI entries are built in a separate AppData item and copied into the slot in one
        ' assignment. AppData is reassigned from InitializeMyCommandItem before each such entry,
        ' so fields not set below are whatever that call returned.
        AppData = InitializeMyCommandItem()
        ' Index is set on AppData before the copy, so after the whole-item assignment the slot's
        ' Index still equals ii, the same as for entries written field by field.
        AppData.Index = ii
        ' For whole-item entries the order of these field writes does not matter, because nothing
        ' reaches the list until the copy at the end of the block.
        AppData.DisplayName = "ADSI Edit"
        AppData.Description = "low-level editor " & _
        "for Active Directory Domain Services / Active Directory Lightweight Directory Services. view, modify, create, and delete any object in Microsoft's AD DS/LDS."
        AppData.FullName = "Active Directory Service Interfaces Editor"
        AppData.Switch = "adsiedit.msc"
        AppData.SyntaxPosition = 1
        ' IsCommandRoot is set on every whole-item entry, GUI or not, so this flag alone does not
        ' separate consoles from command-line tools. IsGUITool does that.
        AppData.IsCommandRoot = True
        ' Entries marked IsGUITool with ExecuteOnDBLClick are given no SubCommandsCollection in
        ' this function; they launch the console or program named in Switch directly.
        AppData.IsGUITool = True
        ' Every GUI entry pairs ExecuteOnDBLClick with IsGUITool. None of the ten GUI entries sets
        ' one of the two flags without the other.
        AppData.ExecuteOnDBLClick = True
        ' This whole-item assignment replaces the slot, so anything written to Item(ii) before
        ' this line would be lost. All fields of an AppData-built entry have to be set on AppData
        ' first.
        ADCommandsVirtualListviewTrEE_.Item(ii) = AppData
        ' 
        ii += 1
        ' Reassigning AppData here discards everything set for ADSI Edit. Without this line, any
        ' field this block skipped would carry the previous entry's value into slot 3.
        AppData = InitializeMyCommandItem()
        AppData.Index = ii
        AppData.DisplayName = "Cert Authority"
        AppData.Description = "Manage Active Directory Certificate Services. issue certificates for public key security programs"
        AppData.FullName = "Certification Authority"
        AppData.Switch = "certsrv.msc"
        AppData.SyntaxPosition = 1
        AppData.IsCommandRoot = True
        AppData.IsGUITool = True
        AppData.ExecuteOnDBLClick = True
        ADCommandsVirtualListviewTrEE_.Item(ii) = AppData
        ' 
        ii += 1
        AppData = InitializeMyCommandItem()
        AppData.Index = ii
        AppData.DisplayName = "Grp Policy Mgmt"
        AppData.Description = "Allows management of Group Policy across sites, domains, and organizational units within one or more forests"
        AppData.FullName = "Group Policy Management Console"
        AppData.Switch = "gpmc.msc"
        AppData.SyntaxPosition = 1
        AppData.IsCommandRoot = True
        AppData.IsGUITool = True
        AppData.ExecuteOnDBLClick = True
        ADCommandsVirtualListviewTrEE_.Item(ii) = AppData
        ' 
        ii += 1
        ' Conn stat returns to the field-by-field pattern. At this point ii is 5, so these writes
        ' go straight into Item(5), which the ReDim already created.
        ADCommandsVirtualListviewTrEE_.Item(ii).DisplayName = _
        "Conn stat"
        ADCommandsVirtualListviewTrEE_.Item(ii).FullName = _
        "File Replication Service Connection Status Report tool"
        ADCommandsVirtualListviewTrEE_.Item(ii).Description = _
        "process the output generated when the NtfrsUtl tool is run with the sets parameter"
        ADCommandsVirtualListviewTrEE_.Item(ii).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).Switch = _
        "Connstat"
        ADCommandsVirtualListviewTrEE_.Item(ii).Index = ii
        ADCommandsVirtualListviewTrEE_.Item(ii).IsCommandRoot = True
        ' The collection returned by the Connstat initializer becomes slot 5's second tree level.
        ' This function does not check whether that collection is empty.
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection = _
        Connstat.InitializeConnstatData()
        ' 
        ii += 1
        ' CSVDE, at slot 6, sets the same seven fields as its neighbours. Its only difference is
        ' how the sub-command data is attached, after these writes.
        ADCommandsVirtualListviewTrEE_.Item(ii).DisplayName = _
        "CSVDE"
        ADCommandsVirtualListviewTrEE_.Item(ii).FullName = _
        "Comma-Separated Value Data Exchange"
        ADCommandsVirtualListviewTrEE_.Item(ii).Description = _
        "Import and export data from Active Directory Domain Services (AD DS)"
        ADCommandsVirtualListviewTrEE_.Item(ii).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).Switch = _
        "Csvde"
        ' Index is written before the CSVDE initializer runs, so when that call starts, slot 6
        ' already holds its name, switch, description and index.
        ADCommandsVirtualListviewTrEE_.Item(ii).Index = ii
        ADCommandsVirtualListviewTrEE_.Item(ii).IsCommandRoot = True
        ' Unlike the entries around it, this one gets no SubCommandsCollection assignment. Instead
        ' the CSVDE initializer is called with ii, which is 6 here, the slot of this entry.
        CSVDE_Declarations.InitializeCSVEDData(ii)
        ' 
        ii += 1
        ADCommandsVirtualListviewTrEE_.Item(ii).DisplayName = _
        "DC diagnostics"
        ADCommandsVirtualListviewTrEE_.Item(ii).FullName = _
        "Domain Controller Diagnostic Tool"
        ADCommandsVirtualListviewTrEE_.Item(ii).Description = _
        "Analyze the state of domain controllers in a forest or enterprise and report any problems to help in troubleshooting"
        ADCommandsVirtualListviewTrEE_.Item(ii).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).Switch = _
        "Dcdiag"
        ADCommandsVirtualListviewTrEE_.Item(ii).Index = ii
        ADCommandsVirtualListviewTrEE_.Item(ii).IsCommandRoot = True
        ADCommandsVirtualListviewTrEE_.Item(ii).IsProCommand = True
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection = _
        DCDiagnostics.InitializeDCDiagnosticsData()
        ' 
        ii += 1
        ADCommandsVirtualListviewTrEE_.Item(ii).DisplayName = _
        "DC GPO fix"
        ADCommandsVirtualListviewTrEE_.Item(ii).FullName = _
        "Domain Controller Group Policy Object Fixer"
        ' DC GPO fix assigns no Description, so slot 8 keeps the default value for that field.
        ADCommandsVirtualListviewTrEE_.Item(ii).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).Switch = _
        "Dcgpofix"
        ADCommandsVirtualListviewTrEE_.Item(ii).Index = ii
        ADCommandsVirtualListviewTrEE_.Item(ii).IsCommandRoot = True
        ' This entry runs on double-click even though it also has a sub-command list attached
        ' below.
        ADCommandsVirtualListviewTrEE_.Item(ii).ExecuteOnDBLClick = True
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection = _
        DCGPOFix.InitializeDCGPOFixData()
        ' 
        ii += 1
        ' DFS utility is slot 9. It sets IsCommandRoot, ExecuteOnDBLClick and IsProCommand, the
        ' same three flags as NT DS utility and NT FRS utility later on.
        ADCommandsVirtualListviewTrEE_.Item(ii).DisplayName = _
        "DFS utility"
        ADCommandsVirtualListviewTrEE_.Item(ii).FullName = _
        "Distributed File System Utility"
        ADCommandsVirtualListviewTrEE_.Item(ii).Description = _
        " query and troubleshoot the Microsoft Distributed File System (DFS) "
        ADCommandsVirtualListviewTrEE_.Item(ii).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).Switch = _
        "Dfsutil"
        ADCommandsVirtualListviewTrEE_.Item(ii).Index = ii
        ADCommandsVirtualListviewTrEE_.Item(ii).IsCommandRoot = True
        ' Like DC GPO fix, this entry combines double-click execution with a sub-command list. The
        ' same pair appears on GP result, GP update, NT DS utility, NT FRS utility and Search,
        ' making seven entries in all.
        ADCommandsVirtualListviewTrEE_.Item(ii).ExecuteOnDBLClick = True
        ADCommandsVirtualListviewTrEE_.Item(ii).IsProCommand = True
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection = _
        DFSUtil.InitializeDFSUtilData()
        ' 
        ii += 1
        ' The reset still matters after this run of field-by-field blocks, because AppData still
        ' holds the Grp Policy Mgmt values from slot 4 until this line replaces them.
        AppData = InitializeMyCommandItem()
        AppData.Index = ii
        AppData.DisplayName = "Domains / trusts"
        AppData.FullName = "Active Directory Domains & Trusts Management"
        AppData.Description = " administer domain trusts, domain and forest functional levels, and user principal name (UPN) suffixes"
        AppData.Switch = "domain.msc"
        AppData.SyntaxPosition = 1
        AppData.IsCommandRoot = True
        AppData.IsGUITool = True
        AppData.ExecuteOnDBLClick = True
        ADCommandsVirtualListviewTrEE_.Item(ii) = AppData
        ' 
        ii += 1
        ADCommandsVirtualListviewTrEE_.Item(ii).DisplayName = _
        "DS ACLs"
        ADCommandsVirtualListviewTrEE_.Item(ii).FullName = _
        "Directory Service Access Control Lists Editor"
        ADCommandsVirtualListviewTrEE_.Item(ii).Description = _
        "Display and change permissions (access control entries) in the access control list (ACL) of objects in Active Directory Domain Services (AD DS)"
        ADCommandsVirtualListviewTrEE_.Item(ii).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).Switch = _
        "Dsacls"
        ADCommandsVirtualListviewTrEE_.Item(ii).Index = ii
        ADCommandsVirtualListviewTrEE_.Item(ii).IsCommandRoot = True
        ADCommandsVirtualListviewTrEE_.Item(ii).IsProCommand = True
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection = _
        DSACLs.InitializeDSACLsData()
        ' 
        ii += 1
        ' DSA statistics fills slot 12, the last slot before DS commands at 13. Slot 13 is the
        ' number later passed to all six DS initializers.
        ADCommandsVirtualListviewTrEE_.Item(ii).DisplayName = _
        "DSA statistics"
        ADCommandsVirtualListviewTrEE_.Item(ii).FullName = _
        "Directory Services Utility"
        ADCommandsVirtualListviewTrEE_.Item(ii).Description = _
        " compare and detect differences between naming contexts on domain controllers"
        ADCommandsVirtualListviewTrEE_.Item(ii).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).Switch = _
        "Dsastat"
        ADCommandsVirtualListviewTrEE_.Item(ii).Index = ii
        ADCommandsVirtualListviewTrEE_.Item(ii).IsCommandRoot = True
        ADCommandsVirtualListviewTrEE_.Item(ii).IsProCommand = True
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection = _
        DSAStatistics.InitializeDSAStatisticsData()
        ' 
        ii += 1
        ' DS commands is built entirely in place, including its nested list. No
        ' collection-returning initializer is called for this entry.
        ADCommandsVirtualListviewTrEE_.Item(ii).DisplayName = _
        "DS commands"
        ADCommandsVirtualListviewTrEE_.Item(ii).FullName = _
        "Directory Service Command-line Tools"
        ' This is the only top-level entry with SyntaxPosition 0 and without IsCommandRoot or a
        ' Description. Each of its six sub-commands below is marked IsCommandRoot and uses
        ' SyntaxPosition 1 instead.
        ADCommandsVirtualListviewTrEE_.Item(ii).SyntaxPosition = 0
        ADCommandsVirtualListviewTrEE_.Item(ii).Switch = _
        "Dscommands"
        ADCommandsVirtualListviewTrEE_.Item(ii).IsProCommand = True
        ' Index comes from ii here as it does for every other top-level entry, so it reads 13. The
        ' sub-items below use their own range, 0 to 5.
        ADCommandsVirtualListviewTrEE_.Item(ii).Index = ii
        ' This nested list is sized in place instead of being returned by an initializer. The
        ' bound of 5 and the Count of 6 must move together, so a seventh sub-command needs both
        ' raised.
        ReDim ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(0 To 5)
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Count = 6
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' IsEndOfBranch is assigned only on this nested list. Neither the top-level list nor the
        ' collections returned by the per-tool initializers get this flag in this function.
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.IsEndOfBranch = False
        ' -1 is outside the sub-item range 0 to 5, so no sub-command starts out selected.
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        '
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(0).DisplayName = _
        "DS add"
        ' Each sub-item field is written through the full path, so every write lands directly in
        ' the nested array inside slot 13, not in a copy.
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(0).FullName = _
        "Directory service add"
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(0).Description = _
        "Add specific types of objects to the directory"
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(0).Switch = _
        "Dsadd"
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(0).SyntaxPosition = 1
        ' Sub-item Index values are the literals 0 to 5, not driven by a counter. They must be
        ' edited by hand if sub-commands are inserted or reordered, or they stop matching their
        ' array positions.
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(0).Index = 0
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(0).IsCommandRoot = True
        ' This is called with ii, which is 13 here. That is the position of the DS commands entry
        ' in the top-level list, not the sub-item index 0. The same value 13 is passed to all six
        ' ds initializers below.
        DSADD_Declarations.InitializeDSADDData(ii)
        ' 
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(1).DisplayName = _
        "DS get"
        ' Sub-item 1 repeats the seven fields of sub-item 0: DisplayName, FullName, Description,
        ' Switch, SyntaxPosition, Index and IsCommandRoot. The lowercase FullName text is stored
        ' as written.
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(1).FullName = _
        "directory service get"
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(1).Description = _
        "Display the selected properties of a specific object in the directory"
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(1).Switch = _
        "Dsget"
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(1).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(1).Index = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(1).IsCommandRoot = True
        ' The slot number passed is again 13, as in the DS add call. Across these six calls only
        ' the routine being called changes, never the argument.
        DSGET_Declarations.InitializeDSGETData(ii)
        ' 
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(2).DisplayName = _
        "DS modify"
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(2).FullName = _
        "directory service modify"
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(2).Description = _
        "Modify an existing object of a specific type in the directory"
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(2).Switch = _
        "Dsmod"
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(2).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(2).Index = 2
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(2).IsCommandRoot = True
        ' The call for DS modify follows the field writes for sub-item 2, so by then slot 13
        ' already holds that sub-item's name, switch and Index of 2.
        DSMOD_Declarations.InitializeDSMODData(ii)
        ' 
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(3).DisplayName = _
        "DS move"
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(3).FullName = _
        "directory service move"
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(3).Description = _
        "Move a single object, within a domain, from its current location in the directory to a new location, or rename a single object without moving it in the directory tree"
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(3).Switch = _
        "Dsmove"
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(3).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(3).Index = 3
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(3).IsCommandRoot = True
        ' DSMOVE_Declarationd is called with 13 after sub-item 3 is filled, in the same order as
        ' its five neighbours.
        DSMOVE_Declarationd.InitializeDSMOVEData(ii)
        ' 
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(4).DisplayName = _
        "DS query"
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(4).FullName = _
        "directory service query"
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(4).Description = _
        "Query the directory by using specific search criteria"
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(4).Switch = _
        "Dsquery"
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(4).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(4).Index = 4
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(4).IsCommandRoot = True
        ' DS query is sub-item 4. Its initializer receives 13, just like the others, so nothing in
        ' this call identifies sub-item 4 itself.
        DSQUERY_Declarations.InitializeDSQUERYData(ii)
        ' 
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(5).DisplayName = _
        "DS remove"
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(5).FullName = _
        "directory service remove"
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(5).Description = _
        "Delete an object of a specific type or any general object from the directory"
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(5).Switch = _
        "Dsrm"
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(5).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(5).Index = 5
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection.Item(5).IsCommandRoot = True
        ' Sub-item 5 is the upper bound the nested ReDim allowed, so this block fills the last
        ' slot of the DS commands list.
        DSRM_Declarations.InitializeDSRMData(ii)
        '
        ii += 1
        ' Get SID gives no Description, so slot 14's Description keeps its default value.
        ADCommandsVirtualListviewTrEE_.Item(ii).DisplayName = _
        "Get SID"
        ADCommandsVirtualListviewTrEE_.Item(ii).FullName = _
        "Get Security ID (Compare User SIDs Of Two Accounts)"
        ADCommandsVirtualListviewTrEE_.Item(ii).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).Switch = _
        "Getsid"
        ADCommandsVirtualListviewTrEE_.Item(ii).Index = ii
        ADCommandsVirtualListviewTrEE_.Item(ii).IsCommandRoot = True
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection = _
        GetSID.InitializeGetSIDData()
        ' 
        ii += 1
        ADCommandsVirtualListviewTrEE_.Item(ii).DisplayName = _
        "GP result"
        ADCommandsVirtualListviewTrEE_.Item(ii).FullName = _
        "Group Policy Resultant Set of Policy Utility"
        ADCommandsVirtualListviewTrEE_.Item(ii).Description = _
        "Display the Resultant Set of Policy (RSoP) information for a remote user and computer"
        ADCommandsVirtualListviewTrEE_.Item(ii).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).Switch = _
        "Gpresult"
        ADCommandsVirtualListviewTrEE_.Item(ii).Index = ii
        ADCommandsVirtualListviewTrEE_.Item(ii).IsCommandRoot = True
        ADCommandsVirtualListviewTrEE_.Item(ii).ExecuteOnDBLClick = True
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection = _
        GPResult.InitializeGPResultData()
        ' 
        ii += 1
        ' GP update, slot 16, mirrors GP result: it executes on double-click and carries a
        ' sub-command list from its own initializer.
        ADCommandsVirtualListviewTrEE_.Item(ii).DisplayName = _
        "GP update"
        ADCommandsVirtualListviewTrEE_.Item(ii).FullName = _
        "Group Policy Update"
        ADCommandsVirtualListviewTrEE_.Item(ii).Description = _
        "Refresh local and Active Directory-based Group Policy settings, including security setting"
        ADCommandsVirtualListviewTrEE_.Item(ii).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).Switch = _
        "Gpupdate"
        ADCommandsVirtualListviewTrEE_.Item(ii).Index = ii
        ADCommandsVirtualListviewTrEE_.Item(ii).IsCommandRoot = True
        ADCommandsVirtualListviewTrEE_.Item(ii).ExecuteOnDBLClick = True
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection = _
        GPUpdate.InitializeGPUpdateData()
        ' 
        ii += 1
        ' The reset matters here because AppData still holds Domains / trusts from slot 10. All
        ' nine fields are then written fresh for slot 17.
        AppData = InitializeMyCommandItem()
        AppData.Index = ii
        AppData.DisplayName = "Group policy"
        AppData.FullName = "Group Policy editor"
        AppData.Description = "edit the policy settings in Group Policy objects (GPOs)"
        AppData.Switch = "Gpedit.msc"
        AppData.SyntaxPosition = 1
        AppData.IsCommandRoot = True
        AppData.IsGUITool = True
        AppData.ExecuteOnDBLClick = True
        ADCommandsVirtualListviewTrEE_.Item(ii) = AppData
        ' 
        ii += 1
        ' Slot 18's Switch is Health_chk, with an underscore, while its DisplayName is Health chk.
        ' The two are separate literals, and neither field is derived from the other.
        ADCommandsVirtualListviewTrEE_.Item(ii).DisplayName = _
        "Health chk"
        ADCommandsVirtualListviewTrEE_.Item(ii).FullName = _
        "File Replication Service Connection Status Report"
        ADCommandsVirtualListviewTrEE_.Item(ii).Description = _
        " retrieve FRS-related state information from the specified domain controller or server that can be used to monitor or troubleshoot an FRS system"
        ADCommandsVirtualListviewTrEE_.Item(ii).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).Switch = _
        "Health_chk"
        ADCommandsVirtualListviewTrEE_.Item(ii).Index = ii
        ADCommandsVirtualListviewTrEE_.Item(ii).IsCommandRoot = True
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection = _
        HealthChk.InitializeHealthChkData()
        ' 
        ii += 1
        ADCommandsVirtualListviewTrEE_.Item(ii).DisplayName = _
        "IO log sumry"
        ADCommandsVirtualListviewTrEE_.Item(ii).FullName = _
        "File Replication Service Inbound and Outbound Logs Summary Report"
        ADCommandsVirtualListviewTrEE_.Item(ii).Description = _
        "determine which files are involved in FRS replication.  generate report describing the state of all files and folders known to an FRS member"
        ADCommandsVirtualListviewTrEE_.Item(ii).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).Switch = _
        "Iologsum"
        ADCommandsVirtualListviewTrEE_.Item(ii).Index = ii
        ADCommandsVirtualListviewTrEE_.Item(ii).IsCommandRoot = True
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection = _
        IOLogSum.InitializeIOLogSumData()
        ' 
        ii += 1
        ' LD IF DE, at slot 20, is the last field-by-field entry before the LDP console block at
        ' 21.
        ADCommandsVirtualListviewTrEE_.Item(ii).DisplayName = _
        "LD IF DE"
        ADCommandsVirtualListviewTrEE_.Item(ii).FullName = _
        "Lightweight Directory access protocol (LDAP) data interchange format tool"
        ADCommandsVirtualListviewTrEE_.Item(ii).Description = _
        "Create, modify, and delete directory objects. also extend the schema, export user and group information to other applications or services, and populate Active Directory Lightweight Directory Services (AD LDS) with data from other directory services "
        ADCommandsVirtualListviewTrEE_.Item(ii).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).Switch = _
        "Ldifde"
        ADCommandsVirtualListviewTrEE_.Item(ii).Index = ii
        ADCommandsVirtualListviewTrEE_.Item(ii).IsCommandRoot = True
        ADCommandsVirtualListviewTrEE_.Item(ii).IsProCommand = True
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection = _
        LDIFDE.InitializeLDIFDEData()
        ' 
        ii += 1
        ' This is the one GUI entry whose Switch names an executable instead of an .msc console.
        ' It still uses the same IsGUITool and ExecuteOnDBLClick flags as the consoles.
        AppData = InitializeMyCommandItem()
        AppData.Index = ii
        AppData.DisplayName = "LDP"
        AppData.FullName = "Lightweight Directory Access Protocol (LDAP) Tool"
        AppData.Description = "Performs operations such as connect, bind, search, modify, add, delete against any Lightweight Directory Access Protocol (LDAP)-compatible directory, such as Active Directory Domain Services (AD DS)"
        AppData.Switch = "Ldp.exe"
        AppData.SyntaxPosition = 1
        AppData.IsCommandRoot = True
        AppData.IsGUITool = True
        AppData.ExecuteOnDBLClick = True
        ADCommandsVirtualListviewTrEE_.Item(ii) = AppData
        ' 
        ii += 1
        ' Move tree writes into slot 22 directly. The AppData values left over from LDP are not
        ' involved, because this block never reads AppData.
        ADCommandsVirtualListviewTrEE_.Item(ii).DisplayName = _
        "Move tree"
        ADCommandsVirtualListviewTrEE_.Item(ii).FullName = _
        "Active Directory Object Manager"
        ADCommandsVirtualListviewTrEE_.Item(ii).Description = _
        "move Active Directory objects such as contacts between domains in a single forest"
        ADCommandsVirtualListviewTrEE_.Item(ii).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).Switch = _
        "Movetree"
        ADCommandsVirtualListviewTrEE_.Item(ii).Index = ii
        ADCommandsVirtualListviewTrEE_.Item(ii).IsCommandRoot = True
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection = _
        Movetree.InitializeMovetreeData()
        ' 
        ii += 1
        ' This reset matters for Net. Without it, Net would keep the leftover LDP values: LDP's
        ' FullName, IsGUITool True and ExecuteOnDBLClick True. Net sets none of those itself.
        AppData = InitializeMyCommandItem()
        AppData.Index = ii
        AppData.DisplayName = "Net"
        AppData.Description = "Net commands"
        AppData.Switch = "Net"
        AppData.SyntaxPosition = 1
        AppData.IsCommandRoot = True
        ' AppData-built entries can also carry a sub-command list. It has to be attached to
        ' AppData before the copy into the slot, because the copy replaces the whole item.
        AppData.SubCommandsCollection = ADCommandsNet.InitializeADCommandsNetData()
        ADCommandsVirtualListviewTrEE_.Item(ii) = AppData
        ' 
        ii += 1
        ' Net dom starts from a fresh item that replaces Net's values. It then sets IsProCommand,
        ' which Net did not set.
        AppData = InitializeMyCommandItem()
        AppData.Index = ii
        AppData.DisplayName = "Net dom"
        AppData.FullName = "Windows Domain Manager"
        AppData.Description = "manage Active Directory domains and trust relationships from the command prompt"
        AppData.Switch = "Netdom"
        AppData.SyntaxPosition = 1
        AppData.IsCommandRoot = True
        AppData.IsProCommand = True
        AppData.SubCommandsCollection = NetDom.InitializeNetDomData()
        ADCommandsVirtualListviewTrEE_.Item(ii) = AppData
        ' 
        ii += 1
        ' NL test, slot 25, is a whole-item command-line entry. Its sub-command list is attached
        ' to AppData before the copy.
        AppData = InitializeMyCommandItem()
        AppData.Index = ii
        AppData.DisplayName = "NL test"
        AppData.FullName = "NetLogon Test"
        AppData.Description = "Perform network administrative tasks such as listing domain controllers, force a remote shutdown, query the status of trust, test trust relationships and the state of domain controller replication in a Windows domain"
        AppData.Switch = "Nltest"
        AppData.SyntaxPosition = 1
        AppData.IsCommandRoot = True
        AppData.IsProCommand = True
        AppData.SubCommandsCollection = NLTest.InitializeNLTestData()
        ADCommandsVirtualListviewTrEE_.Item(ii) = AppData
        ' 
        ii += 1
        ' NT DS utility, at slot 26, combines double-click execution, IsProCommand and a
        ' sub-command list, the same set of flags as DFS utility in slot 9.
        ADCommandsVirtualListviewTrEE_.Item(ii).DisplayName = _
        "NT DS utility"
        ADCommandsVirtualListviewTrEE_.Item(ii).FullName = _
        "NT active Directory Service and Lightweight Directory Services (AD LDS) Utility"
        ADCommandsVirtualListviewTrEE_.Item(ii).Description = _
        "perform database maintenance of active directory directory service (AD DS), manage and control single master operations, and remove metadata left behind by domain controllers that were removed from the network without being properly uninstalled"
        ADCommandsVirtualListviewTrEE_.Item(ii).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).Index = ii
        ADCommandsVirtualListviewTrEE_.Item(ii).IsCommandRoot = True
        ADCommandsVirtualListviewTrEE_.Item(ii).ExecuteOnDBLClick = True
        ADCommandsVirtualListviewTrEE_.Item(ii).IsProCommand = True
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection = _
        NTDSUtility.InitializeNTDSUtilityData()
        ' 
        ii += 1
        ' NT FRS utility, slot 27, sets the same flags as NT DS utility just above it. Only the
        ' texts, the Switch and the initializer differ.
        ADCommandsVirtualListviewTrEE_.Item(ii).DisplayName = _
        "NT FRS utility"
        ADCommandsVirtualListviewTrEE_.Item(ii).FullName = _
        "NT File Replication Service Utility"
        ADCommandsVirtualListviewTrEE_.Item(ii).Description = _
        "Show the ID table, inbound log, or outbound log for a computer hosting FRS. Examine memory usage by FRS. Show the FRS configuration in Active Directory.List the active replica sets in a domain. List the application programming interface (API) and version number for FRS. Poll immediately, quickly, or slowly for changes to the FRS configuration"
        ADCommandsVirtualListviewTrEE_.Item(ii).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).Switch = _
        "Ntfrsutl"
        ADCommandsVirtualListviewTrEE_.Item(ii).Index = ii
        ADCommandsVirtualListviewTrEE_.Item(ii).IsCommandRoot = True
        ADCommandsVirtualListviewTrEE_.Item(ii).ExecuteOnDBLClick = True
        ADCommandsVirtualListviewTrEE_.Item(ii).IsProCommand = True
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection = _
        NTFRSUtility.InitializeNTFRSUtilityData()
        ' 
        ii += 1
        ' Rep admin uses the whole-item pattern but is not a GUI tool. It has a sub-command list
        ' and IsProCommand, and sets neither IsGUITool nor ExecuteOnDBLClick.
        AppData = InitializeMyCommandItem()
        AppData.Index = ii
        AppData.DisplayName = "Rep admin"
        AppData.FullName = "Replication Diagnostics Tool"
        AppData.Description = " diagnose Active Directory replication problems between domain controllers running Microsoft Windows operating systems"
        AppData.Switch = "Repadmin"
        AppData.SyntaxPosition = 1
        AppData.IsCommandRoot = True
        AppData.IsProCommand = True
        AppData.SubCommandsCollection = RepAdmin.InitializeRepAdminData()
        ADCommandsVirtualListviewTrEE_.Item(ii) = AppData
        ' repadmin
        ' 
        ii += 1
        ' RSOP, slot 29, returns to the GUI pattern, so its reset also clears Rep admin's
        ' sub-command list and IsProCommand from AppData.
        AppData = InitializeMyCommandItem()
        AppData.Index = ii
        AppData.DisplayName = "RSOP"
        AppData.FullName = "Resultant Set of Policy Management Console"
        AppData.Description = " see how multiple Group Policy objects affect various combinations of users and computers, or to predict the effect of Group Policy settings on the network"
        AppData.Switch = "Rsop.msc"
        AppData.SyntaxPosition = 1
        AppData.IsCommandRoot = True
        AppData.IsGUITool = True
        AppData.ExecuteOnDBLClick = True
        ADCommandsVirtualListviewTrEE_.Item(ii) = AppData
        ' 
        ii += 1
        ' Schema sets no Description. Because of this reset it does not inherit RSOP's Description
        ' text from slot 29, and it keeps whatever InitializeMyCommandItem returned.
        AppData = InitializeMyCommandItem()
        AppData.Index = ii
        AppData.DisplayName = "Schema"
        AppData.FullName = "Active Directory Schema Management Console"
        AppData.Switch = "Schmmgmt.msc"
        AppData.SyntaxPosition = 1
        AppData.IsCommandRoot = True
        AppData.IsGUITool = True
        AppData.ExecuteOnDBLClick = True
        ADCommandsVirtualListviewTrEE_.Item(ii) = AppData
        ' 
        ii += 1
        ADCommandsVirtualListviewTrEE_.Item(ii).DisplayName = _
        "SD check"
        ADCommandsVirtualListviewTrEE_.Item(ii).FullName = _
        "Security Descriptor Check Utility"
        ADCommandsVirtualListviewTrEE_.Item(ii).Description = _
        " display the security descriptor for any object stored in Active Directory"
        ADCommandsVirtualListviewTrEE_.Item(ii).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).Switch = _
        "Sdcheck"
        ADCommandsVirtualListviewTrEE_.Item(ii).Index = ii
        ADCommandsVirtualListviewTrEE_.Item(ii).IsCommandRoot = True
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection = _
        SDCheck.InitializeSDCheckData()
        ' 
        ii += 1
        ' Search, slot 32, sets no Description, so that field keeps its default. Like DC GPO fix,
        ' it also runs on double-click while carrying a sub-command list.
        ADCommandsVirtualListviewTrEE_.Item(ii).DisplayName = _
        "Search"
        ADCommandsVirtualListviewTrEE_.Item(ii).FullName = _
        "Active Directory Search Tool"
        ADCommandsVirtualListviewTrEE_.Item(ii).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).Switch = _
        "Search"
        ADCommandsVirtualListviewTrEE_.Item(ii).Index = ii
        ADCommandsVirtualListviewTrEE_.Item(ii).IsCommandRoot = True
        ADCommandsVirtualListviewTrEE_.Item(ii).ExecuteOnDBLClick = True
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection = _
        Search.InitializeSearchData()
        ' 
        ii += 1
        ADCommandsVirtualListviewTrEE_.Item(ii).DisplayName = _
        "Set SPN"
        ADCommandsVirtualListviewTrEE_.Item(ii).FullName = _
        "Set Service Principal Names"
        ADCommandsVirtualListviewTrEE_.Item(ii).Description = _
        " read, modify, and delete the Service Principal Names (SPN) directory property for an Active Directory service account"
        ADCommandsVirtualListviewTrEE_.Item(ii).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).Switch = _
        "Setspn"
        ADCommandsVirtualListviewTrEE_.Item(ii).Index = ii
        ADCommandsVirtualListviewTrEE_.Item(ii).IsCommandRoot = True
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection = _
        SetSPN.InitializeSetSPNData()
        ' 
        ii += 1
        ' SID walk fills slot 34 field by field. Its text fields are all plain literals, so
        ' changing the wording has no effect on Index or order.
        ADCommandsVirtualListviewTrEE_.Item(ii).DisplayName = _
        "SID walk"
        ADCommandsVirtualListviewTrEE_.Item(ii).FullName = _
        "Security ID Administration Tool"
        ADCommandsVirtualListviewTrEE_.Item(ii).Description = _
        " delete or replace every occurrence of an old security identifier (SID) with the corresponding new SID for Access Control Lists (ACLs) in the registry, file system, file and print shares, and local group membership"
        ADCommandsVirtualListviewTrEE_.Item(ii).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).Switch = _
        "Sidwalk"
        ADCommandsVirtualListviewTrEE_.Item(ii).Index = ii
        ADCommandsVirtualListviewTrEE_.Item(ii).IsCommandRoot = True
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection = _
        SIDWalk.InitializeSIDWalkData()
        ' 
        ii += 1
        ' Sites & services is the first whole-item entry after Schema at slot 30. The reset drops
        ' Schema's values before the nine fields written here.
        AppData = InitializeMyCommandItem()
        AppData.Index = ii
        AppData.DisplayName = "Sites & services"
        AppData.FullName = "Active Directory Sites & Services Management"
        AppData.Description = "Create sites to manage the replication of Active Directory Domain Services information."
        AppData.Switch = "dssite.msc"
        AppData.SyntaxPosition = 1
        AppData.IsCommandRoot = True
        AppData.IsGUITool = True
        AppData.ExecuteOnDBLClick = True
        ADCommandsVirtualListviewTrEE_.Item(ii) = AppData
        ' 
        ii += 1
        ' Top chk, slot 36, is a field-by-field entry between two GUI consoles, so the AppData
        ' contents at this point play no part in it.
        ADCommandsVirtualListviewTrEE_.Item(ii).DisplayName = _
        "Top chk"
        ADCommandsVirtualListviewTrEE_.Item(ii).FullName = _
        "Distributed File System and SYSVOL Replication Topology Analysis Tool"
        ADCommandsVirtualListviewTrEE_.Item(ii).Description = _
        "verify that configuration information for file replication service (FRS) replica sets has been defined and stored correctly within the Active Directory"
        ADCommandsVirtualListviewTrEE_.Item(ii).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).Switch = _
        "Topchk"
        ADCommandsVirtualListviewTrEE_.Item(ii).Index = ii
        ADCommandsVirtualListviewTrEE_.Item(ii).IsCommandRoot = True
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection = _
        TopChk.InitializeTopChkData()
        ' 
        ii += 1
        AppData = InitializeMyCommandItem()
        AppData.Index = ii
        AppData.DisplayName = "Users & computrs"
        AppData.FullName = "Active Directory Users & Computers Management Console"
        AppData.Description = "Manage users, computers, security groups and other objects in Active Directory Domain Services."
        AppData.Switch = "dsa.msc"
        AppData.SyntaxPosition = 1
        AppData.IsCommandRoot = True
        AppData.IsGUITool = True
        AppData.ExecuteOnDBLClick = True
        ADCommandsVirtualListviewTrEE_.Item(ii) = AppData
        ' 
        ii += 1
        ' Win 32 Time, slot 38, is the last field-by-field entry. The three blocks after it all
        ' use the whole-item pattern.
        ADCommandsVirtualListviewTrEE_.Item(ii).DisplayName = _
        "Win 32 Time"
        ADCommandsVirtualListviewTrEE_.Item(ii).FullName = _
        "Windows Time service Tool"
        ADCommandsVirtualListviewTrEE_.Item(ii).Description = _
        "configure, monitor, or troubleshoot the Windows Time service"
        ADCommandsVirtualListviewTrEE_.Item(ii).SyntaxPosition = 1
        ADCommandsVirtualListviewTrEE_.Item(ii).Switch = _
        "W32tm"
        ADCommandsVirtualListviewTrEE_.Item(ii).Index = ii
        ADCommandsVirtualListviewTrEE_.Item(ii).IsCommandRoot = True
        ADCommandsVirtualListviewTrEE_.Item(ii).IsProCommand = True
        ADCommandsVirtualListviewTrEE_.Item(ii).SubCommandsCollection = _
        W32Time.InitializeW32TimeData()
        ' 
        ii += 1
        ' Without this reset, DSA main would inherit FullName, IsGUITool True and
        ' ExecuteOnDBLClick True from Users & computrs in slot 37, because it sets none of those
        ' itself.
        AppData = InitializeMyCommandItem()
        AppData.Index = ii
        AppData.DisplayName = "DSA main"
        AppData.Description = "Expose Active Directory data that is stored in a snapshot or backup as a Lightweight Directory Access Protocol (LDAP) server"
        AppData.Switch = "Dsamain"
        AppData.SyntaxPosition = 1
        AppData.IsCommandRoot = True
        ' Calling a parameterless function without parentheses is valid Visual Basic; the returned
        ' collection is still what gets assigned.
        AppData.SubCommandsCollection = Dsamain.InitializeADCommandsDsamainData
        ADCommandsVirtualListviewTrEE_.Item(ii) = AppData
        ' 
        ii += 1
        ' The shared globalNextSyntaxPosition_ is set to 1 just before the Redircmp block. Any
        ' value left in it by earlier code in this function is discarded at this point.
        globalNextSyntaxPosition_ = 1
        AppData = InitializeMyCommandItem()
        AppData.Index = ii
        AppData.DisplayName = "Redir cmp"
        AppData.FullName = "redirect computer"
        AppData.Description = "set the default location for newly created computer objects in active directory"
        AppData.Switch = "Redircmp"
        AppData.SyntaxPosition = 1
        AppData.IsCommandRoot = True
        AppData.SubCommandsCollection = Redircmp.InitializeADCommandsRedircmpData
        ADCommandsVirtualListviewTrEE_.Item(ii) = AppData
        ' 
        ii += 1
        ' Setting the counter to 1 again means its value here does not depend on anything the
        ' Redircmp initializer did to it. Both redirect entries start from the same value.
        globalNextSyntaxPosition_ = 1
        AppData = InitializeMyCommandItem()
        AppData.Index = ii
        AppData.DisplayName = "Redir user"
        AppData.FullName = "redirect user"
        AppData.Description = "set the default location for newly created user objects in active directory"
        AppData.Switch = "Redirusr"
        AppData.SyntaxPosition = 1
        AppData.IsCommandRoot = True
        ' The Redirusr list is attached to AppData before the final copy, in the same order that
        ' Redircmp uses in the block above.
        AppData.SubCommandsCollection = Redirusr.InitializeADCommandsRedirusrData
        ' This is the last block, and ii is 41 here, the upper bound of the ReDim. Any block added
        ' after this one overflows the array unless the bound and Count grow with it.
        ADCommandsVirtualListviewTrEE_.Item(ii) = AppData
    End Function
#End Region


End Module
