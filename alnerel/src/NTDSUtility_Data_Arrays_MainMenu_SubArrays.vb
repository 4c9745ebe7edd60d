' Builds the menu data for an NTDS utility command builder. Each function returns a
' MyCommandItemCollection for one context (operations-master roles, security account management,
' DSRM password, semantic database analysis) or a one-item parameter collection that ends a
' branch. Menu items carry a short label, their command words in Switch, a SyntaxPosition and
' their own slot number, and items that open a submenu get their SubCommandsCollection by calling
' another builder, so building a menu builds its whole subtree at that moment. The DSRM and
' semantic-analysis builders raise the shared globalNextSyntaxPosition_ on entry and lower it
' before returning. Every collection starts with CurrentlySelectedItemIndex at -1 and Count equal
' to its item array length.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
''' <summary>
''' Operations-master roles menu: launch, connections, help, four seize and four transfer commands,
''' the operation-target submenu and quit.
''' </summary>
Module NTDSUtility_Roles


    ''' <summary>
    ''' Fills a fixed-size array of 15 items in place and returns it; the two submenus are built by
    ''' nested calls while this runs.
    ''' </summary>
    Function InitializeNTDSUtilityRolesData() As MyCommandItemCollection
        Dim tempVar As New MyCommandItemCollection

        With tempVar

            ' ReDim .Item(14) creates slots 0 through 14, so Count on the next line must be 14 + 1
            ' = 15; adding an item means raising both numbers together.
            ReDim .Item(14)
            .Count = 15 ' 15 items
            ' Menu collections in this document set this True, while the one-item parameter
            ' collections set it False.
            .ExtractDataOfSelectedItemOnly = True
            ' -1 means no item is selected yet; valid slots run from 0 to Count - 1.
            .CurrentlySelectedItemIndex = -1

            ' Slot 0 is the launch entry: a double-click-executable leaf whose Switch names the
            ' context itself rather than a subcommand.
            .Item(0).DisplayName = ">Launch->"
            .Item(0).Switch = "Roles"
            ' Every item in this menu takes the literal SyntaxPosition 1; this function never
            ' reads or changes globalNextSyntaxPosition_.
            .Item(0).SyntaxPosition = 1
            ' Index is set by hand to match the slot, so inserting an item in the middle means
            ' renumbering every later Index as well as the ReDim bound and Count.
            .Item(0).Index = 0
            .Item(0).IsLeaf = True
            .Item(0).ExecuteOnDBLClick = True

            ' Items 1 and 8 set no IsLeaf and carry a child collection instead, so they lead into
            ' another menu; item 8 is also marked to execute on double-click.
            .Item(1).DisplayName = "Connections"
            .Item(1).Description = "Invoke the Server connections submenu"
            .Item(1).Switch = "Connections"
            .Item(1).SyntaxPosition = 1
            .Item(1).Index = 1
            ' The child collection is built fresh on each call of this function, so each caller
            ' gets its own copy of the submenu tree.
            .Item(1).SubCommandsCollection = InitializeNTDSUtilityConfigSettingsConnectionsData()

            .Item(2).DisplayName = "Help"
            .Item(2).Switch = "Help"
            .Item(2).SyntaxPosition = 1
            .Item(2).Index = 2
            .Item(2).IsLeaf = True
            .Item(2).ExecuteOnDBLClick = True

            ' DisplayName is the short label, while FullName and Switch hold the long form; Switch
            ' may differ in case from FullName, as in item 5 with "Seize pdc".
            .Item(3).DisplayName = "Seize NM"
            .Item(3).FullName = "Seize naming master"
            .Item(3).Switch = "Seize naming master"
            .Item(3).SyntaxPosition = 1
            .Item(3).Index = 3
            .Item(3).ExecuteOnDBLClick = True
            .Item(3).IsLeaf = True

            .Item(4).DisplayName = "Seize IM"
            .Item(4).FullName = "Seize infrastructure master"
            .Item(4).Description = "Force the domain controller to which you are connected to claim ownership of the infrastructure operations master role without regard to the data associated with the role"
            .Item(4).Switch = "Seize infrastructure master"
            .Item(4).SyntaxPosition = 1
            .Item(4).Index = 4
            .Item(4).IsLeaf = True
            .Item(4).ExecuteOnDBLClick = True

            .Item(5).DisplayName = "Seize PDC"
            .Item(5).FullName = "Seize primary domain controller"
            .Item(5).Description = "Force the domain controller to which you are connected to claim ownership of the primary domain controller (PDC) emulator operations master role without regard to the data associated with the role"
            .Item(5).Switch = "Seize pdc"
            .Item(5).SyntaxPosition = 1
            .Item(5).Index = 5
            .Item(5).ExecuteOnDBLClick = True
            .Item(5).IsLeaf = True

            .Item(6).DisplayName = "Seize RID Master"
            .Item(6).FullName = "Seize Relative ID master"
            .Item(6).Description = "Force the domain controller to which you are connected to claim ownership of the relative ID (RID) operations master role without regard to the data associated with the role"
            .Item(6).Switch = "Seize rid master"
            .Item(6).SyntaxPosition = 1
            .Item(6).Index = 6
            .Item(6).ExecuteOnDBLClick = True
            .Item(6).IsLeaf = True

            .Item(7).DisplayName = "Seize SM"
            .Item(7).FullName = "Seize schema master"
            .Item(7).Description = "Force the domain controller to which you are connected to claim ownership of the schema operations master role without regard to the data associated with the role"
            .Item(7).Switch = "Seize schema master"
            .Item(7).SyntaxPosition = 1
            .Item(7).Index = 7
            .Item(7).ExecuteOnDBLClick = True
            .Item(7).IsLeaf = True

            ' Operation-target entry: both double-click executable and the owner of a submenu,
            ' unlike the plain leaves around it.
            .Item(8).DisplayName = "Select op target"
            .Item(8).FullName = "Select operation target"
            .Item(8).Description = "Invoke the Select operation target submenu"
            .Item(8).Switch = "Select operation target"
            .Item(8).SyntaxPosition = 1
            .Item(8).Index = 8
            .Item(8).ExecuteOnDBLClick = True
            .Item(8).SubCommandsCollection = InitializeNTDSUtilityDomainMgmtSelOpTargetData()

            .Item(9).DisplayName = "Transfer NM"
            .Item(9).FullName = "Transfer naming master"
            .Item(9).Description = "Instruct the domain controller to which you are connected to obtain the domain naming master role by means of controlled transfer"
            .Item(9).Switch = "Transfer naming master"
            .Item(9).SyntaxPosition = 1
            .Item(9).Index = 9
            .Item(9).ExecuteOnDBLClick = True
            .Item(9).IsLeaf = True

            .Item(10).DisplayName = "Transfer IM"
            .Item(10).FullName = "Transfer infrastructure master"
            .Item(10).Description = "Instruct the domain controller to which you are connected to obtain the infrastructure operations master role by means of controlled transfer"
            .Item(10).Switch = "Transfer infrastructure master"
            .Item(10).SyntaxPosition = 1
            .Item(10).Index = 10
            .Item(10).ExecuteOnDBLClick = True
            .Item(10).IsLeaf = True

            .Item(11).DisplayName = "Transfer PDC"
            .Item(11).FullName = "Transfer Primary Domain Controller"
            .Item(11).Description = "Instruct the domain controller to which you are connected to obtain the PDC emulator operations master role by means of controlled transfer"
            .Item(11).Switch = "Transfer pdc"
            .Item(11).SyntaxPosition = 1
            .Item(11).Index = 11
            .Item(11).ExecuteOnDBLClick = True
            .Item(11).IsLeaf = True

            .Item(12).DisplayName = "Transfer RID M"
            .Item(12).FullName = "Transfer Relative ID master"
            .Item(12).Description = "Instruct the domain controller to which you are connected to obtain the RID operations master role by means of controlled transfer"
            .Item(12).Switch = "Transfer rid master"
            .Item(12).SyntaxPosition = 1
            .Item(12).Index = 12
            .Item(12).ExecuteOnDBLClick = True
            .Item(12).IsLeaf = True

            .Item(13).DisplayName = "Transfer SM"
            .Item(13).FullName = "Transfer schema master"
            .Item(13).Description = "Instruct the domain controller to which you are connected to obtain the schema operations master role by means of controlled transfer"
            .Item(13).Switch = "Transfer schema master"
            .Item(13).SyntaxPosition = 1
            .Item(13).Index = 13
            .Item(13).ExecuteOnDBLClick = True
            .Item(13).IsLeaf = True

            ' Quit sits in the last slot, mirroring launch in slot 0, in each menu here; new items
            ' go before it and its Index moves to the new last slot.
            .Item(14).DisplayName = "<-Quit<"
            .Item(14).Switch = "Quit"
            .Item(14).SyntaxPosition = 1
            .Item(14).Index = 14
            .Item(14).ExecuteOnDBLClick = True
            .Item(14).IsLeaf = True

        End With

        ' Assigning to the function name sets the return value; the caller receives the finished
        ' collection with its submenus attached.
        InitializeNTDSUtilityRolesData = tempVar

    End Function

End Module
''' <summary>
''' Ends the "Connect to server" branch of security account management with one required server-name
''' input.
''' </summary>
Module NTDSUtility_SecAcctMgmt_ConnToServer


    Function InitializeNTDSUtilitySecAcctMgmtConnToServerData() As MyCommandItemCollection
        Dim tempVar As New MyCommandItemCollection

        With tempVar

            ' Count is written before the ReDim here; the order does not matter since Count is a
            ' plain field, but it must still equal the upper bound + 1, here 0 + 1 = 1.
            .Count = 1 ' 1 items
            ReDim .Item(0)

            ' Parameter collections set this False, the opposite of the menus that own them.
            .ExtractDataOfSelectedItemOnly = False
            ' IsEndOfBranch marks this collection as the end of its path; no item in it has a
            ' child collection.
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            ' The parameter item is filled in a local and then stored into slot 0, instead of
            ' being written in place as the menu items are.
            Dim ParameterItem As New MyCommandItem
            With ParameterItem
                ' This is a parameter item
                .Index = 0
                .DisplayName = "Server Name"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                ' The colour is read from the shared globalItemGroup_1_BackgroundColoR_ when this
                ' builder runs, and all four parameter items in this document use it.
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Parameter items take SyntaxPosition 3, while menu items here take 1 or the
                ' raised globalNextSyntaxPosition_.
                .SyntaxPosition = 3
            End With
            ' Slot 0 is the only slot, created by the ReDim above; storing before that ReDim would
            ' have no slot to write to.
            .Item(0) = ParameterItem

        End With

        ' Returns the one-item collection to the security account management builder, which
        ' attaches it to its "Connect to server" item.
        InitializeNTDSUtilitySecAcctMgmtConnToServerData = tempVar

    End Function

End Module
Module NTDSUtility_SecAcctMgmt_LogFile


    ''' <summary>
    ''' Same one-item shape as the server-name builder, but the input also offers a save-file browse
    ''' dialog and automatic quoting.
    ''' </summary>
    Function InitializeNTDSUtilitySecAcctMgmtLogFileData() As MyCommandItemCollection
        Dim tempVar As New MyCommandItemCollection

        With tempVar

            .Count = 1 ' 1 items
            ReDim .Item(0)

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim ParameterItem As New MyCommandItem
            With ParameterItem
                ' This is a parameter item
                .Index = 0
                .DisplayName = "Log File Name"
                ' The dialog type is FileSave, and the text box on the next line still holds the
                ' resulting name.
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                .InputControlType = InputControlTypeEnum.TextBox
                ' AutoQuote is set only on this parameter among those built in this document.
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 3
            End With
            .Item(0) = ParameterItem

        End With

        InitializeNTDSUtilitySecAcctMgmtLogFileData = tempVar

    End Function

End Module
Module NTDSUtility_SecAcctMgmt


    ''' <summary>
    ''' Builds the seven-item security account management menu, with launch first, quit last and two
    ''' items that open parameter collections.
    ''' </summary>
    Function InitializeNTDSUtilitySecAcctMgmtData() As MyCommandItemCollection
        Dim tempVar As New MyCommandItemCollection

        With tempVar
            ' Slots 0 through 6 give Count 6 + 1 = 7.
            ReDim .Item(6)
            .Count = 7 ' 7 items
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            .Item(0).DisplayName = ">Launch->"
            .Item(0).FullName = "Launch Security account management"
            .Item(0).Switch = "Security account management"
            .Item(0).SyntaxPosition = 1
            .Item(0).Index = 0
            .Item(0).IsLeaf = True
            .Item(0).ExecuteOnDBLClick = True

            ' Items 1 and 2 differ in whether duplicates are deleted; the cleanup item's
            ' Description refers to the log file, which item 5 sets.
            .Item(1).DisplayName = "Check dupl SID"
            .Item(1).FullName = "Check duplicate Security IDs"
            .Item(1).Description = "Check the Security Accounts Manager (SAM) database for any objects that have duplicate SIDs but without deleting any of the duplicates"
            .Item(1).Switch = "Check duplicate sid"
            .Item(1).SyntaxPosition = 1
            .Item(1).Index = 1
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).IsLeaf = True

            .Item(2).DisplayName = "Cln up dupl SID"
            .Item(2).FullName = "Cleanup duplicate SID"
            .Item(2).Description = "Delete all objects that have duplicate SIDs and log these entries into the log file"
            .Item(2).Switch = "Cleanup duplicate sid"
            .Item(2).SyntaxPosition = 1
            .Item(2).Index = 2
            .Item(2).IsLeaf = True
            .Item(2).ExecuteOnDBLClick = True

            ' Items 3 and 5 set neither IsLeaf nor ExecuteOnDBLClick; each carries a parameter
            ' collection built by the builders above.
            .Item(3).DisplayName = "Conn to server"
            .Item(3).FullName = "Connect to server"
            .Item(3).Switch = "Connect to server"
            .Item(3).SyntaxPosition = 1
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = InitializeNTDSUtilitySecAcctMgmtConnToServerData()

            .Item(4).DisplayName = "Help"
            .Item(4).Switch = "Help"
            .Item(4).SyntaxPosition = 1
            .Item(4).Index = 4
            .Item(4).IsLeaf = True
            .Item(4).ExecuteOnDBLClick = True

            ' The log-file child returned here is the FileSave, AutoQuote parameter collection.
            .Item(5).DisplayName = "Log file"
            .Item(5).Description = "Set the log file name"
            .Item(5).Switch = "Log file"
            .Item(5).SyntaxPosition = 1
            .Item(5).Index = 5
            .Item(5).SubCommandsCollection = InitializeNTDSUtilitySecAcctMgmtLogFileData()

            .Item(6).DisplayName = "<-Quit<"
            .Item(6).Switch = "Quit"
            .Item(6).SyntaxPosition = 1
            .Item(6).Index = 6
            .Item(6).ExecuteOnDBLClick = True
            .Item(6).IsLeaf = True

        End With

        InitializeNTDSUtilitySecAcctMgmtData = tempVar

    End Function

End Module
Module NTDSUtility_SetDSRMPwd_ResetPwdOnSrv


    ''' <summary>
    ''' Ends the "Reset password on server" branch with one required text input for the domain
    ''' controller name.
    ''' </summary>
    Function InitializeNTDSUtilitySetDSRMPwdResetPwdOnSrvData() As MyCommandItemCollection
        Dim tempVar As New MyCommandItemCollection

        With tempVar

            .Count = 1 ' 1 items
            ReDim .Item(0)

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim ParameterItem As New MyCommandItem
            With ParameterItem
                ' This is a parameter item
                .Index = 0
                .DisplayName = "Domain Controler"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 3
            End With
            .Item(0) = ParameterItem

        End With

        InitializeNTDSUtilitySetDSRMPwdResetPwdOnSrvData = tempVar

    End Function

End Module
Module NTDSUtility_SetDSRMPwd


    ''' <summary>
    ''' Builds the five-item DSRM password menu; two items open further collections, and both are
    ''' built while globalNextSyntaxPosition_ is raised.
    ''' </summary>
    Function InitializeNTDSUtilitySetDSRMPwdData() As MyCommandItemCollection
        Dim tempVar As New MyCommandItemCollection

        With tempVar

            ' Slots 0 through 4 give Count 4 + 1 = 5.
            ReDim .Item(4)
            .Count = 5 ' 5 items
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            ' globalNextSyntaxPosition_ stays raised while this menu is built and is lowered again at
            ' the end, so the nested builders called in between run with the raised value. The
            ' decrement must run on every path that ran this increment, or menus built later start
            ' one position too high.
            globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1

            .Item(0).DisplayName = ">Launch>"
            .Item(0).FullName = "Launch Set Directory Services Restore Mode (DSRM) Password context"
            .Item(0).Switch = "Set dsrm password"
            ' Although globalNextSyntaxPosition_ was raised above, the items of this menu still
            ' take the literal 1.
            .Item(0).SyntaxPosition = 1
            .Item(0).Index = 0
            .Item(0).IsLeaf = True
            .Item(0).ExecuteOnDBLClick = True

            .Item(1).DisplayName = "Help"
            .Item(1).Switch = "Help"
            .Item(1).SyntaxPosition = 1
            .Item(1).Index = 1
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).IsLeaf = True

            .Item(2).DisplayName = "Reset password"
            .Item(2).FullName = "Reset Password on server"
            .Item(2).Description = "Set new Directory Services Restore Mode (DSRM) password for a domain controller"
            .Item(2).Switch = "Reset password on server"
            .Item(2).SyntaxPosition = 1
            .Item(2).Index = 2
            ' The reset child is the one-item domain-controller input, whose parameter keeps its
            ' literal SyntaxPosition 3 whatever the global holds.
            .Item(2).SubCommandsCollection = InitializeNTDSUtilitySetDSRMPwdResetPwdOnSrvData()

            .Item(3).DisplayName = "Sync from acct"
            .Item(3).FullName = "Sync from domain account"
            .Item(3).Description = "Perform a one-time password synchronization from the specified username of the current active directory domain to the directory service restore mode administrator account on the local machine"
            .Item(3).Switch = "Sync from domain account"
            .Item(3).SyntaxPosition = 1
            .Item(3).Index = 3
            ' This child is the second nested build that runs between the increment and the
            ' decrement.
            .Item(3).SubCommandsCollection = InitializeNTDSUtilitySetDSRMPwdSyncFromDomainAccountData()

            .Item(4).DisplayName = "<-Quit<"
            .Item(4).Switch = "Quit"
            .Item(4).SyntaxPosition = 1
            .Item(4).Index = 4
            .Item(4).ExecuteOnDBLClick = True
            .Item(4).IsLeaf = True

            ' Restores globalNextSyntaxPosition_ to its value on entry; keep it after the last nested
            ' builder call above.
            globalNextSyntaxPosition_ = globalNextSyntaxPosition_ - 1

        End With

        InitializeNTDSUtilitySetDSRMPwdData = tempVar

    End Function

End Module
Module NTDSUtility_SmticDBAnalysis_GetRecord


    ''' <summary>
    ''' Ends the "Get record" branch of semantic analysis with one required text input.
    ''' </summary>
    Function InitializeNTDSUtilitySmticDBAnalysisGetRecordData() As MyCommandItemCollection
        Dim tempVar As New MyCommandItemCollection

        With tempVar

            .Count = 1 ' 1 items
            ReDim .Item(0)

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim ParameterItem As New MyCommandItem
            With ParameterItem
                ' This is a parameter item
                .Index = 0
                .DisplayName = "Record"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 3
            End With
            .Item(0) = ParameterItem

        End With

        InitializeNTDSUtilitySmticDBAnalysisGetRecordData = tempVar

    End Function

End Module
Module NTDSUtility_SmticDBAnalysis_VerboseMode


    ''' <summary>
    ''' Ends the verbose-mode branch with one required choice instead of free text.
    ''' </summary>
    Function InitializeNTDSUtilitySmticDBAnalysisVerboseModeData() As MyCommandItemCollection
        Dim tempVar As New MyCommandItemCollection

        With tempVar

            .Count = 1 ' 1 items
            ReDim .Item(0)

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim ParameterItem As New MyCommandItem
            With ParameterItem
                ' This is a parameter item
                .Index = 0
                .DisplayName = "Setting"
                ' The options come from the shared onOffCombO_ list; the text-box parameters in
                ' this document leave ComboBoxItems unset.
                .ComboBoxItems = onOffCombO_
                .InputControlType = InputControlTypeEnum.ComboBox
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 3
            End With
            .Item(0) = ParameterItem

        End With

        InitializeNTDSUtilitySmticDBAnalysisVerboseModeData = tempVar

    End Function

End Module
Module NTDSUtility_SmticDBAnalysis


    ''' <summary>
    ''' Builds the semantic database analysis menu by growing the item array one slot at a time, so
    ''' Count and each Index follow from ItemIndex instead of being typed by hand.
    ''' </summary>
    Function InitializeNTDSUtilitySmticDBAnalysisData() As MyCommandItemCollection
        Dim tempVar As New MyCommandItemCollection

        With tempVar

            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            ' Starting at -1 makes the first increment land on slot 0; after the ninth item
            ' ItemIndex is 8.
            Dim ItemIndex As Integer = -1

            ' Raised before any item is filled; unlike the DSRM menu, every item here takes its
            ' SyntaxPosition from this raised value. If it holds N on entry, all nine items get N
            ' + 1.
            globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1

            ItemIndex = ItemIndex + 1
            ' ReDim Preserve keeps the slots already filled while adding one; a plain ReDim would
            ' reinitialise the array and lose the earlier items.
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex).DisplayName = ">Launch>"
            .Item(ItemIndex).FullName = "Launch Semantic database analysis"
            .Item(ItemIndex).Switch = "Semantic database analysis"
            .Item(ItemIndex).SyntaxPosition = globalNextSyntaxPosition_
            .Item(ItemIndex).Index = ItemIndex
            .Item(ItemIndex).IsLeaf = True
            .Item(ItemIndex).ExecuteOnDBLClick = True

            ItemIndex = ItemIndex + 1
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex).DisplayName = "Check quota"
            .Item(ItemIndex).Description = "Integrity check the quota tracking table"
            .Item(ItemIndex).Switch = "Check quota"
            .Item(ItemIndex).SyntaxPosition = globalNextSyntaxPosition_
            .Item(ItemIndex).Index = ItemIndex
            ' Check quota, Go, Go fixup and Rebuild quota are double-click executable but set no
            ' IsLeaf and carry no child collection.
            .Item(ItemIndex).ExecuteOnDBLClick = True

            ItemIndex = ItemIndex + 1
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex).DisplayName = "Get record"
            .Item(ItemIndex).Description = "Retrieve record information"
            .Item(ItemIndex).Switch = "Get"
            .Item(ItemIndex).SyntaxPosition = globalNextSyntaxPosition_
            .Item(ItemIndex).Index = ItemIndex
            ' The Get record child is built while the global is raised, but its parameter uses the
            ' literal SyntaxPosition 3.
            .Item(ItemIndex).SubCommandsCollection = InitializeNTDSUtilitySmticDBAnalysisGetRecordData()

            ItemIndex = ItemIndex + 1
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex).DisplayName = "Go"
            .Item(ItemIndex).Description = "Start semantic checker with no fixup"
            .Item(ItemIndex).Switch = "Go"
            .Item(ItemIndex).SyntaxPosition = globalNextSyntaxPosition_
            .Item(ItemIndex).Index = ItemIndex
            .Item(ItemIndex).ExecuteOnDBLClick = True

            ItemIndex = ItemIndex + 1
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex).DisplayName = "Go fixup"
            .Item(ItemIndex).Description = "Start semantic checker with fixup"
            .Item(ItemIndex).Switch = "Go fixup"
            .Item(ItemIndex).SyntaxPosition = globalNextSyntaxPosition_
            .Item(ItemIndex).Index = ItemIndex
            .Item(ItemIndex).ExecuteOnDBLClick = True

            ItemIndex = ItemIndex + 1
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex).DisplayName = "Rebuild quota"
            .Item(ItemIndex).Description = "Force asynchronous rebuild of quota tracking table"
            .Item(ItemIndex).Switch = "Rebuild quota"
            .Item(ItemIndex).SyntaxPosition = globalNextSyntaxPosition_
            .Item(ItemIndex).Index = ItemIndex
            .Item(ItemIndex).ExecuteOnDBLClick = True

            ItemIndex = ItemIndex + 1
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex).DisplayName = "Help"
            .Item(ItemIndex).Switch = "Help"
            .Item(ItemIndex).SyntaxPosition = globalNextSyntaxPosition_
            .Item(ItemIndex).Index = ItemIndex
            .Item(ItemIndex).ExecuteOnDBLClick = True
            .Item(ItemIndex).IsLeaf = True

            ItemIndex = ItemIndex + 1
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex).DisplayName = "Verbose mode"
            .Item(ItemIndex).Description = "Toggle verbose mode on or off"
            .Item(ItemIndex).Switch = "Verbose"
            .Item(ItemIndex).SyntaxPosition = globalNextSyntaxPosition_
            .Item(ItemIndex).Index = ItemIndex
            .Item(ItemIndex).IsLeaf = True
            ' Verbose mode is the only item in this menu that sets IsLeaf and also carries a
            ' child, the on/off parameter collection.
            .Item(ItemIndex).SubCommandsCollection = InitializeNTDSUtilitySmticDBAnalysisVerboseModeData()

            ItemIndex = ItemIndex + 1
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex).DisplayName = "<-Quit<"
            .Item(ItemIndex).Switch = "Quit"
            .Item(ItemIndex).SyntaxPosition = globalNextSyntaxPosition_
            .Item(ItemIndex).Index = ItemIndex
            .Item(ItemIndex).ExecuteOnDBLClick = True
            .Item(ItemIndex).IsLeaf = True

            ' Count comes from the last index, 8 + 1 = 9, so it must follow the final item; an
            ' item appended after this line would not be counted.
            .Count = ItemIndex + 1

            ' Lowered after the last item and the last nested build, returning the global to N;
            ' any exit between the increment and here would leave it raised for later builders.
            globalNextSyntaxPosition_ = globalNextSyntaxPosition_ - 1

        End With

        ' Returns the nine-item menu with its Get record and Verbose mode children attached.
        InitializeNTDSUtilitySmticDBAnalysisData = tempVar

    End Function

End Module
