''' <summary>
''' Builds the top level of the NetDom command tree as a collection of thirteen operations, from Add
''' to Reset password. Each operation has a display name, a description and the literal switch word,
''' and every one except Help points to a sub-collection produced by its own builder. Entries are
''' appended by growing the Item array one slot at a time with ReDim Preserve, with iCounter as the
''' last filled index. Count is set to iCounter + 1 at the end, so it matches the array length. The
''' array order is the order in which the operations are listed.
''' </summary>
Module NetDom
    Public Function InitializeNetDomData() As MyCommandItemCollection
        '-----------------------------------------------------------------------------------------------------------------------------------------
        InitializeNetDomData.ExtractDataOfSelectedItemOnly = True
        InitializeNetDomData.CurrentlySelectedItemIndex = -1 'clear
        InitializeNetDomData.ParentName = "NetDom"
        Dim iCounter As Integer = -1
        ' iSyntaxPosition starts at 2 and never changes in this function, so all thirteen
        ' operations claim the same command-line slot. The nltest builders, by contrast, advance
        ' the position for each item.
        Dim iSyntaxPosition = 2
        iCounter = iCounter + 1
        ' Each block grows the array by one and fills the new slot field by field. The nltest
        ' builders instead prepare a separate item first. In both cases the slot index and the
        ' Index field are kept equal.
        ReDim Preserve InitializeNetDomData.Item(iCounter)
        'commands
        InitializeNetDomData.Item(iCounter).DisplayName = "Add"
        InitializeNetDomData.Item(iCounter).Description = "Add a workstation or server account to the domain"
        InitializeNetDomData.Item(iCounter).SyntaxPosition = iSyntaxPosition
        ' Switch holds the literal word placed on the command line, which may differ from
        ' DisplayName. For example, 'Computer name' maps to 'computername' and 'Rename comp' maps
        ' to 'renamecomputer'.
        InitializeNetDomData.Item(iCounter).Switch = "add"
        InitializeNetDomData.Item(iCounter).Index = iCounter
        ' The sub-collection is built right here, so a call to InitializeNetDomData also runs
        ' every operation's builder and constructs the whole NetDom tree in one pass.
        InitializeNetDomData.Item(iCounter).SubCommandsCollection = InitializeNetDomAddData()
        'Add     /add [<domain_name>\] <user_to_add> [<password> | *] [/userd <domain_name>\<user_account>] [/passwordd <password> | *] [/computer <computer_name>] [/reboot [<timeout>]] [/force] [/ou <OU_DN>]
        '-----------------------------------------------------------------------------------------------------------------------------------------
        iCounter = iCounter + 1
        ReDim Preserve InitializeNetDomData.Item(iCounter)
        'commands
        InitializeNetDomData.Item(iCounter).DisplayName = "Computer name"
        InitializeNetDomData.Item(iCounter).Description = "Manage the primary and alternate names for a computer"
        InitializeNetDomData.Item(iCounter).SyntaxPosition = iSyntaxPosition
        InitializeNetDomData.Item(iCounter).Switch = "computername"
        InitializeNetDomData.Item(iCounter).Index = iCounter
        ' This is index 1. A single entry stands for all three computername forms in the notes
        ' below, so add, makeprimary and remove have no separate entries at this level.
        InitializeNetDomData.Item(iCounter).SubCommandsCollection = InitializeNetDomComputerNameData()
        'computername     /computername <computerA> /add <computerAlt1>
        'computername     /computername <computerA> /makeprimary <computerInList>
        'computername     /computername <computerA> /remove <computerToRemove>
        '-----------------------------------------------------------------------------------------------------------------------------------------
        iCounter = iCounter + 1
        ReDim Preserve InitializeNetDomData.Item(iCounter)
        'commands
        InitializeNetDomData.Item(iCounter).DisplayName = "Help"
        ' Help, at index 2, is the only entry with an empty Description and no
        ' SubCommandsCollection. It is also the only one marked ExecuteOnDBLClick.
        InitializeNetDomData.Item(iCounter).Description = ""
        InitializeNetDomData.Item(iCounter).SyntaxPosition = iSyntaxPosition
        InitializeNetDomData.Item(iCounter).Switch = "help"
        InitializeNetDomData.Item(iCounter).ExecuteOnDBLClick = True
        InitializeNetDomData.Item(iCounter).Index = iCounter
        '-----------------------------------------------------------------------------------------------------------------------------------------
        iCounter = iCounter + 1
        ReDim Preserve InitializeNetDomData.Item(iCounter)
        'commands
        InitializeNetDomData.Item(iCounter).DisplayName = "Join"
        InitializeNetDomData.Item(iCounter).Description = "Join a workstation or member server to a domain"
        InitializeNetDomData.Item(iCounter).SyntaxPosition = iSyntaxPosition
        InitializeNetDomData.Item(iCounter).Switch = "join"
        InitializeNetDomData.Item(iCounter).Index = iCounter
        ' This is index 3. Like every operation except Help, it leads into its own sub-collection
        ' built by a dedicated function.
        InitializeNetDomData.Item(iCounter).SubCommandsCollection = InitializeNetDomJoinData()
        'join     /join <WorkstationOrMemberServer> /domain <DomainName> [/userd <DomainName>\<UserName>] [/passwordd <Password> | *] [/ou <OU_DN>] [/reboot [<Timeout>]] [/force]
        '-----------------------------------------------------------------------------------------------------------------------------------------
        iCounter = iCounter + 1
        ReDim Preserve InitializeNetDomData.Item(iCounter)
        'commands
        InitializeNetDomData.Item(iCounter).DisplayName = "Move"
        InitializeNetDomData.Item(iCounter).Description = "Move a workstation or member server to a new domain"
        InitializeNetDomData.Item(iCounter).SyntaxPosition = iSyntaxPosition
        InitializeNetDomData.Item(iCounter).Switch = "move"
        InitializeNetDomData.Item(iCounter).Index = iCounter
        ' This is index 4. Its switch is the bare word 'move', following the same no-slash form as
        ' the other operation switches here.
        InitializeNetDomData.Item(iCounter).SubCommandsCollection = InitializeNetDomMoveData()
        'move.....     /move <WorkstationOrMemberServer> [/server <SourceDomainControllerName>]  /domain <DestinationDomainName> /userd <DomainName>\<UserName> [/passwordd <Password> | *] [/ou <OU_DN>] [/reboot <Timeout>] [/force]
        '-----------------------------------------------------------------------------------------------------------------------------------------
        iCounter = iCounter + 1
        ReDim Preserve InitializeNetDomData.Item(iCounter)
        'commands
        InitializeNetDomData.Item(iCounter).DisplayName = "Query"
        InitializeNetDomData.Item(iCounter).Description = "Query the domain for information such as membership and trust"
        InitializeNetDomData.Item(iCounter).SyntaxPosition = iSyntaxPosition
        InitializeNetDomData.Item(iCounter).Switch = "query"
        InitializeNetDomData.Item(iCounter).Index = iCounter
        ' This is index 5. The query notes below list several optional arguments, and none of them
        ' appear at this level, only the single 'query' word.
        InitializeNetDomData.Item(iCounter).SubCommandsCollection = InitializeNetDomQueryData()
        'query.....  query [workstation | server | dc | domain] [/verify] [/users] [/server:<ServerName>]  
        '-----------------------------------------------------------------------------------------------------------------------------------------
        iCounter = iCounter + 1
        ReDim Preserve InitializeNetDomData.Item(iCounter)
        'commands
        InitializeNetDomData.Item(iCounter).DisplayName = "Remove"
        InitializeNetDomData.Item(iCounter).Description = "Remove a workstation or server from the domain"
        InitializeNetDomData.Item(iCounter).SyntaxPosition = iSyntaxPosition
        InitializeNetDomData.Item(iCounter).Switch = "remove"
        InitializeNetDomData.Item(iCounter).Index = iCounter
        ' This is index 6. Its sub-collection is built by InitializeNetDomRemoveData in the same
        ' eager way as the others.
        InitializeNetDomData.Item(iCounter).SubCommandsCollection = InitializeNetDomRemoveData()
        'remove...... remove [/domain <DomainName>]  [/ou <OU_DN>]  [/userd <DomainName>\<UserName>] [/passwordd <Password> | *]  [/reboot] [/force]
        '-----------------------------------------------------------------------------------------------------------------------------------------
        iCounter = iCounter + 1
        ReDim Preserve InitializeNetDomData.Item(iCounter)
        'commands
        InitializeNetDomData.Item(iCounter).DisplayName = "Move NT4 BDC"
        InitializeNetDomData.Item(iCounter).Description = "Rename a Windows NT 4.0 backup domain controller to reflect a domain name change"
        InitializeNetDomData.Item(iCounter).SyntaxPosition = iSyntaxPosition
        InitializeNetDomData.Item(iCounter).Switch = "movent4bdc"
        InitializeNetDomData.Item(iCounter).Index = iCounter
        ' This is index 7. The display name contains spaces, but the switch is the single word
        ' 'movent4bdc'.
        InitializeNetDomData.Item(iCounter).SubCommandsCollection = InitializeNetDomMoveNT4BDCData()
        'movent4bdc.....     movent4bdc /newdomain <NewDomainName> /newdcname <NewDCName> /oldname <OldName> /userd LocalAdminAcct /passwordd *
        '-----------------------------------------------------------------------------------------------------------------------------------------
        iCounter = iCounter + 1
        ReDim Preserve InitializeNetDomData.Item(iCounter)
        'commands
        InitializeNetDomData.Item(iCounter).DisplayName = "Rename comp"
        InitializeNetDomData.Item(iCounter).Description = "Rename a domain computer and its corresponding domain account"
        InitializeNetDomData.Item(iCounter).SyntaxPosition = iSyntaxPosition
        InitializeNetDomData.Item(iCounter).Switch = "renamecomputer"
        InitializeNetDomData.Item(iCounter).Index = iCounter
        ' This is index 8. The display name is shortened to 'Rename comp', while Switch keeps the
        ' full 'renamecomputer'.
        InitializeNetDomData.Item(iCounter).SubCommandsCollection = InitializeNetDomRenameCompData()
        'renamecomputer.....renamecomputer [OldComputerName] /newname:<NewComputerName> [/force] [/reboot:<Timeout>] [/userd:<DomainName\User>] [/passwordd:{* | <Password>}] 
        '-----------------------------------------------------------------------------------------------------------------------------------------
        iCounter = iCounter + 1
        ReDim Preserve InitializeNetDomData.Item(iCounter)
        'commands
        InitializeNetDomData.Item(iCounter).DisplayName = "Reset"
        InitializeNetDomData.Item(iCounter).Description = "Reset the secure connection between a workstation and a domain controller"
        InitializeNetDomData.Item(iCounter).SyntaxPosition = iSyntaxPosition
        InitializeNetDomData.Item(iCounter).Switch = "reset"
        InitializeNetDomData.Item(iCounter).Index = iCounter
        ' This is index 9. Reset and Verify, at index 11, show the same argument shape in their
        ' notes, yet each gets its own builder.
        InitializeNetDomData.Item(iCounter).SubCommandsCollection = InitializeNetDomResetData()
        'reset.....  reset [<WorkstationName>] [/domain:<DomainName>] [/server:<DomainControllerName>]
        '-----------------------------------------------------------------------------------------------------------------------------------------
        iCounter = iCounter + 1
        ReDim Preserve InitializeNetDomData.Item(iCounter)
        'commands
        InitializeNetDomData.Item(iCounter).DisplayName = "Trust"
        InitializeNetDomData.Item(iCounter).Description = "Establish, verify, or reset a trust relationship between domains"
        InitializeNetDomData.Item(iCounter).SyntaxPosition = iSyntaxPosition
        InitializeNetDomData.Item(iCounter).Switch = "trust"
        InitializeNetDomData.Item(iCounter).Index = iCounter
        ' This is index 10. It follows the same pattern of switch word plus a sub-collection from
        ' its own builder.
        InitializeNetDomData.Item(iCounter).SubCommandsCollection = InitializeNetDomTrustData()
        'trust.....  trust <SourceDomain> [/domain:<DestinationDomain>] [/server:<SourceDomainServerName>] [/passwordt:<Password>] [/add <trust_options>] [/remove <trust_options>] [/verify <trust_options>] [/reset <trust_options>] 
        '-----------------------------------------------------------------------------------------------------------------------------------------
        iCounter = iCounter + 1
        ReDim Preserve InitializeNetDomData.Item(iCounter)
        'commands
        InitializeNetDomData.Item(iCounter).DisplayName = "Verify"
        InitializeNetDomData.Item(iCounter).Description = "Verify the secure connection between a workstation and a domain controller"
        InitializeNetDomData.Item(iCounter).SyntaxPosition = iSyntaxPosition
        InitializeNetDomData.Item(iCounter).Switch = "verify"
        InitializeNetDomData.Item(iCounter).Index = iCounter
        ' This is index 11, and its sub-collection comes from InitializeNetDomVerifyData.
        InitializeNetDomData.Item(iCounter).SubCommandsCollection = InitializeNetDomVerifyData()
        'verify.....   verify [<WorkstationName>] [/domain:<DomainName>] [/server:<DomainControllerName>]  
        '-----------------------------------------------------------------------------------------------------------------------------------------
        iCounter = iCounter + 1
        ReDim Preserve InitializeNetDomData.Item(iCounter)
        'commands
        InitializeNetDomData.Item(iCounter).DisplayName = "Reset password"
        InitializeNetDomData.Item(iCounter).Description = "Reset the computer account password for a domain controller"
        InitializeNetDomData.Item(iCounter).SyntaxPosition = iSyntaxPosition
        InitializeNetDomData.Item(iCounter).Switch = "resetpwd"
        InitializeNetDomData.Item(iCounter).Index = iCounter
        ' This is index 12 and the last entry built. iCounter ends at 12, so Count becomes 13.
        InitializeNetDomData.Item(iCounter).SubCommandsCollection = InitializeNetDomResetPasswordData()
        'resetpwd.....    resetpwd /server:<DomainControllerName> [/userd:<DomainControlName\User>]  [/passwordd:{<DomainAdminPassword> | *}]
        '-----------------------------------------------------------------------------------------------------------------------------------------
        'password.......  password <Password> /userp <UserName>\<UserDomain>
        'joinpassword....  joinpassword /add<UserName>\<UserDomain>:<Password>
        InitializeNetDomData.Count = iCounter + 1
    End Function
End Module
