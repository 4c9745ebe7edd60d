''' <summary>
''' Fills one shared, module-level command collection with sixteen root entries for security tools,
''' indexed 0 to 15. Items 0 to 11 each get a SubCommandsCollection by calling another module's
''' initializer in slot order, while items 12 to 15 are flagged as GUI tools and get none. Those
''' initializers share the globalNextSyntaxPosition_ counter, which this function sets to 1 after
''' the Certreq call and again before each initializer in slots 7 to 11. The function writes
''' straight into the field rather than into a local, so its effect is seen through
''' SecurityMgmtVirtualListviewTrEE_.
''' </summary>
Module Misc_Tools
    ''' <summary>
    ''' Read this only after the initializer has run, since none of the sixteen entries exist before
    ''' then. Each later call also sets CurrentlySelectedItemIndex back to -1, which drops any
    ''' selection made in the meantime.
    ''' </summary>
    Public SecurityMgmtVirtualListviewTrEE_ As MyCommandItemCollection
    ''' <summary>
    ''' Fills the module-level SecurityMgmtVirtualListviewTrEE_ in place. Calling it again builds a
    ''' new array and runs every sub-command initializer again.
    ''' </summary>
    Public Function InitializeSecurityMgmtVirtualListviewTrEE_Items() As MyCommandItemCollection
        ' New MyCommandItem(15) allocates 16 slots, indices 0 to 15. Count below must equal that
        ' length, and each entry's Index must equal its slot. To add a command, raise the bound,
        ' Count and the new Index together.
        SecurityMgmtVirtualListviewTrEE_.Item = New MyCommandItem(15) {}
        SecurityMgmtVirtualListviewTrEE_.Count = 16
        ' Set True here and in the namespace-root menu, both of which are lists whose entries open
        ' sub-collections. The leaf option lists set it False and also set IsEndOfBranch, which
        ' this collection leaves unset.
        SecurityMgmtVirtualListviewTrEE_.ExtractDataOfSelectedItemOnly = True
        ' Starts at -1, below the first valid index 0, so no slot in 0 to 15 is selected at first.
        SecurityMgmtVirtualListviewTrEE_.CurrentlySelectedItemIndex = -1

        ' DisplayName and Switch are set separately and need not match. For example, "GP result"
        ' and "Run as" contain spaces that their Switch values "Gpresult" and "Runas" lack.
        SecurityMgmtVirtualListviewTrEE_.Item(0).DisplayName = "CACLS"
        SecurityMgmtVirtualListviewTrEE_.Item(0).Description = "Display or modify access control lists (ACLs) of files"
        ' Every root takes SyntaxPosition 1. The sub-collections shown here number their own
        ' entries from 2 upward, so they sort after the root.
        SecurityMgmtVirtualListviewTrEE_.Item(0).SyntaxPosition = 1
        ' For the command-line tools, Switch holds only the bare tool name with no options. Any
        ' option text comes from the entries of the SubCommandsCollection.
        SecurityMgmtVirtualListviewTrEE_.Item(0).Switch = "Cacls"
        SecurityMgmtVirtualListviewTrEE_.Item(0).Index = 0
        ' All sixteen roots set IsCommandRoot. None of the entries built in the namespace-root
        ' menu below set it.
        SecurityMgmtVirtualListviewTrEE_.Item(0).IsCommandRoot = True
        ' Each SubCommandsCollection is built now by its module's initializer. The order of these
        ' calls matters wherever an initializer reads globalNextSyntaxPosition_.
        SecurityMgmtVirtualListviewTrEE_.Item(0).SubCommandsCollection = CACLS.InitializeCACLSData()

        SecurityMgmtVirtualListviewTrEE_.Item(1).DisplayName = "Cipher"
        SecurityMgmtVirtualListviewTrEE_.Item(1).Description = "Display or alter the encryption of directories and files on NTFS volumes"
        SecurityMgmtVirtualListviewTrEE_.Item(1).SyntaxPosition = 1
        SecurityMgmtVirtualListviewTrEE_.Item(1).Switch = "Cipher"
        SecurityMgmtVirtualListviewTrEE_.Item(1).Index = 1
        SecurityMgmtVirtualListviewTrEE_.Item(1).IsCommandRoot = True
        ' Only items 1, 2, 5, 6, 11 and 12 to 15 set ExecuteOnDBLClick. CACLS, Runas, Secedit,
        ' Cmdkey, Icacls, Ktpass and Rdpsign leave it unset.
        SecurityMgmtVirtualListviewTrEE_.Item(1).ExecuteOnDBLClick = True
        ' Only items 1, 5, 6 and 8 set IsProCommand.
        SecurityMgmtVirtualListviewTrEE_.Item(1).IsProCommand = True
        ' The initializers for slots 0 to 5 run back to back with no reset in between. Each of
        ' them therefore starts from whatever value the one before it left in
        ' globalNextSyntaxPosition_, and CACLS starts from the value the counter had when this
        ' function was entered.
        SecurityMgmtVirtualListviewTrEE_.Item(1).SubCommandsCollection = Cipher.InitializeCipherData()

        SecurityMgmtVirtualListviewTrEE_.Item(2).DisplayName = "GP result"
        SecurityMgmtVirtualListviewTrEE_.Item(2).Description = "Display the Resultant Set of Policy (RSoP) information for a remote user and computer"
        SecurityMgmtVirtualListviewTrEE_.Item(2).SyntaxPosition = 1
        SecurityMgmtVirtualListviewTrEE_.Item(2).Switch = "Gpresult"
        SecurityMgmtVirtualListviewTrEE_.Item(2).Index = 2
        SecurityMgmtVirtualListviewTrEE_.Item(2).ExecuteOnDBLClick = True
        SecurityMgmtVirtualListviewTrEE_.Item(2).IsCommandRoot = True
        SecurityMgmtVirtualListviewTrEE_.Item(2).SubCommandsCollection = GPResult.InitializeGPResultData()

        SecurityMgmtVirtualListviewTrEE_.Item(3).DisplayName = "Run as"
        SecurityMgmtVirtualListviewTrEE_.Item(3).Description = "run specific tools and programs with the permissions of another user"
        SecurityMgmtVirtualListviewTrEE_.Item(3).SyntaxPosition = 1
        SecurityMgmtVirtualListviewTrEE_.Item(3).Switch = "Runas"
        SecurityMgmtVirtualListviewTrEE_.Item(3).Index = 3
        SecurityMgmtVirtualListviewTrEE_.Item(3).IsCommandRoot = True
        SecurityMgmtVirtualListviewTrEE_.Item(3).SubCommandsCollection = RunAs.InitializeRunAsData()

        SecurityMgmtVirtualListviewTrEE_.Item(4).DisplayName = "Security edit"
        SecurityMgmtVirtualListviewTrEE_.Item(4).Description = "Configure and analyze system security by comparing the current configuration to at least one template"
        SecurityMgmtVirtualListviewTrEE_.Item(4).SyntaxPosition = 1
        SecurityMgmtVirtualListviewTrEE_.Item(4).Switch = "Secedit"
        SecurityMgmtVirtualListviewTrEE_.Item(4).Index = 4
        SecurityMgmtVirtualListviewTrEE_.Item(4).IsCommandRoot = True
        SecurityMgmtVirtualListviewTrEE_.Item(4).SubCommandsCollection = SecEdit.InitializeSecEditData()

        SecurityMgmtVirtualListviewTrEE_.Item(5).DisplayName = "Cert request"
        SecurityMgmtVirtualListviewTrEE_.Item(5).FullName = "certificate request"
        SecurityMgmtVirtualListviewTrEE_.Item(5).Description = "request certificates from a certification authority (CA)"
        SecurityMgmtVirtualListviewTrEE_.Item(5).SyntaxPosition = 1
        SecurityMgmtVirtualListviewTrEE_.Item(5).Switch = "Certreq"
        SecurityMgmtVirtualListviewTrEE_.Item(5).Index = 5
        SecurityMgmtVirtualListviewTrEE_.Item(5).IsCommandRoot = True
        SecurityMgmtVirtualListviewTrEE_.Item(5).IsProCommand = True
        SecurityMgmtVirtualListviewTrEE_.Item(5).ExecuteOnDBLClick = True
        ' Certreq is the last initializer that runs without a fresh reset. Its result depends on
        ' the counter values left by the five initializers before it.
        SecurityMgmtVirtualListviewTrEE_.Item(5).SubCommandsCollection = Certreq.InitializeCertreqData()
        ' Resets the shared position counter before the remaining initializers run. Each of them
        ' reads and advances it, so it is reset again before each one. Example: entering RDPSign
        ' with the counter at 1 gives its six entries positions 3 to 8.
        globalNextSyntaxPosition_ = 1


        SecurityMgmtVirtualListviewTrEE_.Item(6).DisplayName = "Cert utility"
        SecurityMgmtVirtualListviewTrEE_.Item(6).FullName = "certificate utility"
        SecurityMgmtVirtualListviewTrEE_.Item(6).Description = "Dump/Display certification authority (CA) configuration information, configure Certificate Services, back up and restore CA components, and verify certificates, key pairs, and certificate chains"
        SecurityMgmtVirtualListviewTrEE_.Item(6).SyntaxPosition = 1
        SecurityMgmtVirtualListviewTrEE_.Item(6).Switch = "Certutil"
        SecurityMgmtVirtualListviewTrEE_.Item(6).Index = 6
        SecurityMgmtVirtualListviewTrEE_.Item(6).IsCommandRoot = True
        SecurityMgmtVirtualListviewTrEE_.Item(6).ExecuteOnDBLClick = True
        SecurityMgmtVirtualListviewTrEE_.Item(6).IsProCommand = True
        ' CertUtil starts from the 1 set just above, so its positions do not depend on what
        ' Certreq left in the counter.
        SecurityMgmtVirtualListviewTrEE_.Item(6).SubCommandsCollection = CertUtil.InitializeCertUtilData()


        globalNextSyntaxPosition_ = 1
        SecurityMgmtVirtualListviewTrEE_.Item(7).DisplayName = "CMD key"
        ' From here through item 11, FullName carries the long text and Description is not set.
        ' Items 0 to 4 set only Description, and items 5, 6 and 12 to 15 set both.
        SecurityMgmtVirtualListviewTrEE_.Item(7).FullName = "Create, list, and delete stored user names and passwords or credentials"
        SecurityMgmtVirtualListviewTrEE_.Item(7).SyntaxPosition = 1
        SecurityMgmtVirtualListviewTrEE_.Item(7).Switch = "Cmdkey"
        SecurityMgmtVirtualListviewTrEE_.Item(7).Index = 7
        SecurityMgmtVirtualListviewTrEE_.Item(7).IsCommandRoot = True
        ' CMDKey also starts from 1 because of the reset above it. Moving this block ahead of that
        ' reset would change its positions.
        SecurityMgmtVirtualListviewTrEE_.Item(7).SubCommandsCollection = CMDKey.InitializeCMDKeyData()


        globalNextSyntaxPosition_ = 1
        SecurityMgmtVirtualListviewTrEE_.Item(8).DisplayName = "ICACLS"
        SecurityMgmtVirtualListviewTrEE_.Item(8).FullName = "Display or modify discretionary access control lists (DACLs) on specified files, and applies stored DACLs to files in specified directories"
        SecurityMgmtVirtualListviewTrEE_.Item(8).SyntaxPosition = 1
        SecurityMgmtVirtualListviewTrEE_.Item(8).Switch = "Icacls"
        SecurityMgmtVirtualListviewTrEE_.Item(8).Index = 8
        SecurityMgmtVirtualListviewTrEE_.Item(8).IsCommandRoot = True
        SecurityMgmtVirtualListviewTrEE_.Item(8).IsProCommand = True
        ' Among slots 7 to 11, ICACLS is the only entry that sets IsProCommand.
        SecurityMgmtVirtualListviewTrEE_.Item(8).SubCommandsCollection = ICACLS.InitializeICACLSData()

        globalNextSyntaxPosition_ = 1
        SecurityMgmtVirtualListviewTrEE_.Item(9).DisplayName = "Key tab pass"
        SecurityMgmtVirtualListviewTrEE_.Item(9).FullName = "Configure the server principal name for the host or service in Active Directory Domain Services (AD DS) and generates an MIT-style Kerberos .keytab file containing the shared secret key of the service"
        SecurityMgmtVirtualListviewTrEE_.Item(9).SyntaxPosition = 1
        SecurityMgmtVirtualListviewTrEE_.Item(9).Switch = "Ktpass"
        SecurityMgmtVirtualListviewTrEE_.Item(9).Index = 9
        SecurityMgmtVirtualListviewTrEE_.Item(9).IsCommandRoot = True
        SecurityMgmtVirtualListviewTrEE_.Item(9).SubCommandsCollection = KeyTabPass.InitializeKeyTabPassData()

        globalNextSyntaxPosition_ = 1
        SecurityMgmtVirtualListviewTrEE_.Item(10).DisplayName = "RDP sign"
        SecurityMgmtVirtualListviewTrEE_.Item(10).FullName = "digitally sign a Remote Desktop Protocol (.rdp) file"
        SecurityMgmtVirtualListviewTrEE_.Item(10).SyntaxPosition = 1
        SecurityMgmtVirtualListviewTrEE_.Item(10).Switch = "Rdpsign"
        SecurityMgmtVirtualListviewTrEE_.Item(10).Index = 10
        SecurityMgmtVirtualListviewTrEE_.Item(10).IsCommandRoot = True
        SecurityMgmtVirtualListviewTrEE_.Item(10).SubCommandsCollection = RDPSign.InitializeRDPSignData()

        globalNextSyntaxPosition_ = 1
        SecurityMgmtVirtualListviewTrEE_.Item(11).DisplayName = "Who am i"
        SecurityMgmtVirtualListviewTrEE_.Item(11).FullName = "Display user, group and privileges information for the user who is currently logged on to the local system"
        SecurityMgmtVirtualListviewTrEE_.Item(11).SyntaxPosition = 1
        SecurityMgmtVirtualListviewTrEE_.Item(11).Switch = "Whoami"
        SecurityMgmtVirtualListviewTrEE_.Item(11).Index = 11
        SecurityMgmtVirtualListviewTrEE_.Item(11).IsCommandRoot = True
        SecurityMgmtVirtualListviewTrEE_.Item(11).ExecuteOnDBLClick = True
        ' WhoAmI is the last initializer called, and no reset follows it. The function therefore
        ' ends with globalNextSyntaxPosition_ at whatever value WhoAmI leaves.
        SecurityMgmtVirtualListviewTrEE_.Item(11).SubCommandsCollection = WhoAmI.InitializeWhoAmIData()

        ' From here on no initializer is called, so the shared counter is neither read nor changed
        ' for items 12 to 15.
        SecurityMgmtVirtualListviewTrEE_.Item(12).DisplayName = "Local Sec Pol"
        SecurityMgmtVirtualListviewTrEE_.Item(12).FullName = "Local Security Policy"
        SecurityMgmtVirtualListviewTrEE_.Item(12).Description = "View and modify local security policy, such as user rights and audit policies."
        SecurityMgmtVirtualListviewTrEE_.Item(12).SyntaxPosition = 1
        ' Items 12 to 15 set IsGUITool and have no SubCommandsCollection, so they offer no
        ' options. Their Switch holds the whole launch text, including any argument, as with
        ' "secpol.msc /s".
        SecurityMgmtVirtualListviewTrEE_.Item(12).Switch = "secpol.msc /s"
        SecurityMgmtVirtualListviewTrEE_.Item(12).Index = 12
        SecurityMgmtVirtualListviewTrEE_.Item(12).IsCommandRoot = True
        ' IsGUITool is set on items 12 to 15 only, and each of them also sets ExecuteOnDBLClick.
        SecurityMgmtVirtualListviewTrEE_.Item(12).IsGUITool = True
        SecurityMgmtVirtualListviewTrEE_.Item(12).ExecuteOnDBLClick = True

        SecurityMgmtVirtualListviewTrEE_.Item(13).DisplayName = "Security Config"
        SecurityMgmtVirtualListviewTrEE_.Item(13).FullName = "Security Configuration Wizard"
        SecurityMgmtVirtualListviewTrEE_.Item(13).Description = "author security policy based on server roles"
        SecurityMgmtVirtualListviewTrEE_.Item(13).SyntaxPosition = 1
        ' Switch may name an executable, as here, or an .msc console, as in the other three GUI
        ' entries. The text is kept whole, extension included.
        SecurityMgmtVirtualListviewTrEE_.Item(13).Switch = "scw.exe"
        SecurityMgmtVirtualListviewTrEE_.Item(13).Index = 13
        SecurityMgmtVirtualListviewTrEE_.Item(13).IsCommandRoot = True
        SecurityMgmtVirtualListviewTrEE_.Item(13).IsGUITool = True
        SecurityMgmtVirtualListviewTrEE_.Item(13).ExecuteOnDBLClick = True

        SecurityMgmtVirtualListviewTrEE_.Item(14).DisplayName = "Windows Firewall"
        SecurityMgmtVirtualListviewTrEE_.Item(14).FullName = "Windows Firewall with Advanced Security"
        SecurityMgmtVirtualListviewTrEE_.Item(14).Description = "Configure policies that provide enhanced network security for Windows computers."
        SecurityMgmtVirtualListviewTrEE_.Item(14).SyntaxPosition = 1
        ' As with the other GUI roots, nothing follows this Switch text, because this entry has no
        ' sub-collection to supply options.
        SecurityMgmtVirtualListviewTrEE_.Item(14).Switch = "Wf.msc"
        SecurityMgmtVirtualListviewTrEE_.Item(14).Index = 14
        SecurityMgmtVirtualListviewTrEE_.Item(14).IsCommandRoot = True
        SecurityMgmtVirtualListviewTrEE_.Item(14).IsGUITool = True
        SecurityMgmtVirtualListviewTrEE_.Item(14).ExecuteOnDBLClick = True

        ' This is the last slot, since 15 is the array's upper bound. A new command would go after
        ' this block at 16.
        SecurityMgmtVirtualListviewTrEE_.Item(15).DisplayName = "Users / Groups"
        SecurityMgmtVirtualListviewTrEE_.Item(15).FullName = "Local Users and Groups"
        SecurityMgmtVirtualListviewTrEE_.Item(15).Description = "create and manage users and groups that are stored locally"
        SecurityMgmtVirtualListviewTrEE_.Item(15).SyntaxPosition = 1
        SecurityMgmtVirtualListviewTrEE_.Item(15).Switch = "lusrmgr.msc"
        SecurityMgmtVirtualListviewTrEE_.Item(15).Index = 15
        SecurityMgmtVirtualListviewTrEE_.Item(15).IsCommandRoot = True
        SecurityMgmtVirtualListviewTrEE_.Item(15).IsGUITool = True
        ' This last entry leaves SubCommandsCollection unset, the same as the other three GUI
        ' tools.
        SecurityMgmtVirtualListviewTrEE_.Item(15).ExecuteOnDBLClick = True

    End Function
End Module
