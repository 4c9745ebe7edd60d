'* * * * * * * * * * * * * * * * * * * * * * MODULE DECLARATIONS / INITIALIZATIONS * * * * * * * * * * * * * * * * * * * * * * * 
Module DSMOD_User_Declarations
    ''' <summary>
    ''' Fills the DSMOD User option list in place, at slot 5 under slot 2 of the command at
    ''' parentIndeX_. Both of those nested collections must already exist, or the first assignment
    ''' below throws. Every option's Index equals its array slot, and its SyntaxPosition is Index +
    ''' 3. For example, slot 0 gets position 3 and slot 42 gets position 45.
    ''' </summary>
    Function InitializeDSMODUser(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count must match the array allocated below: 43 items, from New MyCommandItem(42). Adding
        ' or removing an option means changing both numbers, plus the Index and SyntaxPosition of
        ' every later item.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Count = 43
        ' Set to False, the same value the DSMOD Server list gives its own option list, so the two
        ' sibling lists under slot 2 agree on this setting. Changing it in one place only would
        ' make them differ.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' This list holds the command's options and has no deeper subcommands.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.IsEndOfBranch = True
        ' Starts at -1, outside the valid slots 0 to 42, so no option counts as selected.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' The label lives on the collection rather than on any item. Its sibling at slot 4 under
        ' the same parent is labelled "DSMOD Server", so the slot number and this text together
        ' identify the list.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.ParentName = "DSMOD User"
        ' Bound 42 gives slots 0 to 42, and every slot is filled below, in order.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item = New MyCommandItem(42) {}
        Dim udsStr As New MyCommandItem
        Dim dfStr As New MyCommandItemCollection

        '   0. User DN(s)
        Dim User_DNs As New MyCommandItem
        ' The target DN list has no switch. It is a bare value placed first (SyntaxPosition 3),
        ' and it is the only item marked required.
        User_DNs.DisplayName = "User DN(s)"
        User_DNs.Index = 0
        ' A free-text box, so the DN value or values are typed rather than picked. Nothing in this
        ' block limits how many DNs the text may hold.
        User_DNs.InputControlType = InputControlTypeEnum.TextBox
        ' Colour group 1 covers slots 0 to 11: the DN, names, employee ID, password and
        ' description.
        User_DNs.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        ' AutoQuote is turned on for every slot from 0 through 38, text boxes and yes/no combos
        ' alike. Only slots 39 to 42 leave it unset: the two checkboxes, the format combo and
        ' Help.
        User_DNs.AutoQuote = True
        User_DNs.SyntaxPosition = 3
        User_DNs.IsRequired = True
        ' Each block in this function ends the same way: the local item is written into the slot
        ' whose number equals the Index it was given. If the slot and the Index ever disagreed,
        ' the stored item would report a position other than the one it occupies.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0) = User_DNs
        '   1. User principal name
        Dim User_P_NAME As New MyCommandItem
        User_P_NAME.DisplayName = "User Principal Name"
        ' Every switch set in this list starts with a hyphen, except Help's "/?" at slot 42 and
        ' the empty switch on the format item at slot 41. Slot 0 sets none.
        User_P_NAME.Switch = "-upn"
        User_P_NAME.Index = 1
        User_P_NAME.InputControlType = InputControlTypeEnum.TextBox
        User_P_NAME.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        User_P_NAME.AutoQuote = True
        ' Position 4 comes straight after the DN at 3, which makes the user principal name the
        ' first switched option in syntax order.
        User_P_NAME.SyntaxPosition = 4
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1) = User_P_NAME
        '   2. First Name
        Dim User_FNam As New MyCommandItem
        User_FNam.DisplayName = "First Name"
        ' Slots 2 to 5 are the name fields. Each is a quoted text box in colour group 1 and
        ' differs from its neighbours only in label, switch, slot and position.
        User_FNam.Switch = "-fn"
        User_FNam.Index = 2
        User_FNam.InputControlType = InputControlTypeEnum.TextBox
        User_FNam.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        User_FNam.AutoQuote = True
        User_FNam.SyntaxPosition = 5
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2) = User_FNam
        '   3. Mid Initial
        Dim User_MI As New MyCommandItem
        User_MI.DisplayName = "Middle Initial"
        User_MI.Switch = "-mi"
        User_MI.Index = 3
        User_MI.InputControlType = InputControlTypeEnum.TextBox
        User_MI.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        User_MI.AutoQuote = True
        ' Middle initial at slot 3 takes position 6, between first name at 5 and last name at 7,
        ' so the three name parts keep their natural order.
        User_MI.SyntaxPosition = 6
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3) = User_MI
        '   4. Last Name
        Dim User_LastN As New MyCommandItem
        User_LastN.DisplayName = "Last Name"
        User_LastN.Switch = "-ln"
        User_LastN.Index = 4
        User_LastN.InputControlType = InputControlTypeEnum.TextBox
        User_LastN.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        User_LastN.AutoQuote = True
        User_LastN.SyntaxPosition = 7
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4) = User_LastN
        '   5. Display Name
        Dim User_DispN As New MyCommandItem
        User_DispN.DisplayName = "Display Name"
        ' -display here and -displayp at slot 8 differ only by the trailing p. They are separate
        ' items in separate slots, and each carries its full switch.
        User_DispN.Switch = "-display"
        User_DispN.Index = 5
        User_DispN.InputControlType = InputControlTypeEnum.TextBox
        User_DispN.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        User_DispN.AutoQuote = True
        User_DispN.SyntaxPosition = 8
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5) = User_DispN
        '   6. Phonetic First Name
        Dim i_User_FN_p As MyCommandItem
        ' Slots 6, 7 and 8 get their starting item from Functions.InitializeMyCommandItem instead
        ' of New. Whatever that call puts in place is the base these three items start from before
        ' the lines below set their fields.
        i_User_FN_p = Functions.InitializeMyCommandItem
        i_User_FN_p.DisplayName = "phonetic first name"
        i_User_FN_p.Switch = "-fnp"
        i_User_FN_p.Index = 6
        i_User_FN_p.InputControlType = InputControlTypeEnum.TextBox
        i_User_FN_p.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        i_User_FN_p.AutoQuote = True
        i_User_FN_p.SyntaxPosition = 9
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(6) = i_User_FN_p
        '   7. Phonetic Last Name
        Dim i_User_LN_p As MyCommandItem
        i_User_LN_p = Functions.InitializeMyCommandItem
        i_User_LN_p.DisplayName = "phonetic last name"
        ' Phonetic last name follows the same pattern as slot 6, with -lnp in place of -fnp.
        ' Position 10 keeps it directly after the phonetic first name.
        i_User_LN_p.Switch = "-lnp"
        i_User_LN_p.Index = 7
        i_User_LN_p.InputControlType = InputControlTypeEnum.TextBox
        i_User_LN_p.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        i_User_LN_p.AutoQuote = True
        i_User_LN_p.SyntaxPosition = 10
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(7) = i_User_LN_p
        '   8. Phonetic Display Name
        Dim i_User_DispN_p As MyCommandItem
        i_User_DispN_p = Functions.InitializeMyCommandItem
        i_User_DispN_p.DisplayName = "phonetic display name"
        ' -displayp pairs with -display at slot 5, as -fnp and -lnp pair with the first and last
        ' names. The phonetic fields sit together in slots 6 to 8 rather than next to their plain
        ' counterparts.
        i_User_DispN_p.Switch = "-displayp"
        i_User_DispN_p.Index = 8
        i_User_DispN_p.InputControlType = InputControlTypeEnum.TextBox
        i_User_DispN_p.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        i_User_DispN_p.AutoQuote = True
        i_User_DispN_p.SyntaxPosition = 11
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(8) = i_User_DispN_p
        '   9. Employee ID
        Dim User_empid As New MyCommandItem
        User_empid.DisplayName = "Employee ID"
        ' Employee ID is the last identity field before the password, and it stays in colour group
        ' 1 with the name fields.
        User_empid.Switch = "-empid"
        User_empid.Index = 9
        User_empid.InputControlType = InputControlTypeEnum.TextBox
        User_empid.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        User_empid.AutoQuote = True
        User_empid.SyntaxPosition = 12
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(9) = User_empid
        '   10. Password
        Dim User_pwd As New MyCommandItem
        ' This is the account's own new password. The connection password at slot 38, which goes
        ' with -u, is a separate item.
        User_pwd.DisplayName = "Password"
        User_pwd.Switch = "-pwd"
        User_pwd.Index = 10
        ' IsPassword is set on two slots only, 10 and 38, the two items that hold a password
        ' value.
        User_pwd.IsPassword = True
        User_pwd.InputControlType = InputControlTypeEnum.TextBox
        User_pwd.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        User_pwd.AutoQuote = True
        User_pwd.SyntaxPosition = 13
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(10) = User_pwd
        '   11. Account Description
        Dim User_Desc As New MyCommandItem
        User_Desc.DisplayName = "Description"
        ' -desc is the same switch the DSMOD Server list uses for its Description item, with the
        ' same text box and AutoQuote settings.
        User_Desc.Switch = "-desc"
        User_Desc.Index = 11
        User_Desc.InputControlType = InputControlTypeEnum.TextBox
        User_Desc.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        User_Desc.AutoQuote = True
        ' Position 14 ends colour group 1. The next slot, Office at position 15, is the first in
        ' group 2.
        User_Desc.SyntaxPosition = 14
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(11) = User_Desc
        '   12. Office 
        Dim User_Off As New MyCommandItem
        User_Off.DisplayName = "Office"
        User_Off.Switch = "-office"
        User_Off.Index = 12
        User_Off.InputControlType = InputControlTypeEnum.TextBox
        ' Colour group 2 starts here and runs through slot 28, covering the contact, organisation
        ' and path fields.
        User_Off.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        User_Off.AutoQuote = True
        User_Off.SyntaxPosition = 15
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(12) = User_Off
        '   13. Tel
        Dim User_telephoneNumber_ As New MyCommandItem
        User_telephoneNumber_.DisplayName = "Phone Number"
        ' Slots 13 to 19 are the phone numbers and email. All are quoted text boxes in colour
        ' group 2 and differ only in label, switch, slot and position.
        User_telephoneNumber_.Switch = "-tel"
        User_telephoneNumber_.Index = 13
        User_telephoneNumber_.InputControlType = InputControlTypeEnum.TextBox
        User_telephoneNumber_.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        User_telephoneNumber_.AutoQuote = True
        User_telephoneNumber_.SyntaxPosition = 16
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(13) = User_telephoneNumber_
        '   14. email
        Dim User_email As New MyCommandItem
        User_email.DisplayName = "Email"
        User_email.Switch = "-email"
        User_email.Index = 14
        User_email.InputControlType = InputControlTypeEnum.TextBox
        User_email.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        User_email.AutoQuote = True
        User_email.SyntaxPosition = 17
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(14) = User_email
        '   15. home Phone
        Dim User_homePhone As New MyCommandItem
        User_homePhone.DisplayName = "Home Phone"
        User_homePhone.Switch = "-hometel"
        User_homePhone.Index = 15
        User_homePhone.InputControlType = InputControlTypeEnum.TextBox
        User_homePhone.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        User_homePhone.AutoQuote = True
        User_homePhone.SyntaxPosition = 18
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(15) = User_homePhone
        '   16. Pager
        Dim User_pager As New MyCommandItem
        User_pager.DisplayName = "Pager Number"
        User_pager.Switch = "-pager"
        User_pager.Index = 16
        User_pager.InputControlType = InputControlTypeEnum.TextBox
        User_pager.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        User_pager.AutoQuote = True
        User_pager.SyntaxPosition = 19
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(16) = User_pager
        '   17. Mobile Phone
        Dim User_MobilePhone As New MyCommandItem
        ' Shown as "Cell Phone Number" while the switch is -mobile. DisplayName and Switch are
        ' separate fields, so either can be changed without touching the other.
        User_MobilePhone.DisplayName = "Cell Phone Number"
        User_MobilePhone.Switch = "-mobile"
        User_MobilePhone.Index = 17
        User_MobilePhone.InputControlType = InputControlTypeEnum.TextBox
        User_MobilePhone.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        User_MobilePhone.AutoQuote = True
        User_MobilePhone.SyntaxPosition = 20
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(17) = User_MobilePhone
        '   18. Fax
        Dim User_Fax As New MyCommandItem
        User_Fax.DisplayName = "Fax Number"
        User_Fax.Switch = "-fax"
        User_Fax.Index = 18
        User_Fax.InputControlType = InputControlTypeEnum.TextBox
        User_Fax.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        User_Fax.AutoQuote = True
        User_Fax.SyntaxPosition = 21
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(18) = User_Fax
        '   19. ipPhone 
        Dim User_ipPhone As New MyCommandItem
        ' IP phone at slot 19, position 22, is the last of the contact numbers. The web page at
        ' slot 20 follows in the same colour group.
        User_ipPhone.DisplayName = "IP Phone Number"
        User_ipPhone.Switch = "-iptel"
        User_ipPhone.Index = 19
        User_ipPhone.InputControlType = InputControlTypeEnum.TextBox
        User_ipPhone.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        User_ipPhone.AutoQuote = True
        User_ipPhone.SyntaxPosition = 22
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(19) = User_ipPhone
        '   20. homePage
        Dim User_homePage As New MyCommandItem
        User_homePage.DisplayName = "Web Page"
        User_homePage.Switch = "-webpg"
        User_homePage.Index = 20
        User_homePage.InputControlType = InputControlTypeEnum.TextBox
        User_homePage.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        User_homePage.AutoQuote = True
        User_homePage.SyntaxPosition = 23
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(20) = User_homePage
        '   21. title 
        Dim User_title As New MyCommandItem
        User_title.DisplayName = "Title"
        ' Slots 21 to 24 are the organisation fields, title, department, company and manager, in
        ' positions 24 to 27.
        User_title.Switch = "-title"
        User_title.Index = 21
        User_title.InputControlType = InputControlTypeEnum.TextBox
        User_title.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        User_title.AutoQuote = True
        User_title.SyntaxPosition = 24
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(21) = User_title
        '   22. User_Dept
        Dim User_Dept As New MyCommandItem
        User_Dept.DisplayName = "Department"
        User_Dept.Switch = "-dept"
        User_Dept.Index = 22
        User_Dept.InputControlType = InputControlTypeEnum.TextBox
        User_Dept.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        User_Dept.AutoQuote = True
        User_Dept.SyntaxPosition = 25
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(22) = User_Dept
        '   23. Company_ 
        Dim User_Company_ As New MyCommandItem
        User_Company_.DisplayName = "Company"
        User_Company_.Switch = "-company"
        User_Company_.Index = 23
        User_Company_.InputControlType = InputControlTypeEnum.TextBox
        User_Company_.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        User_Company_.AutoQuote = True
        User_Company_.SyntaxPosition = 26
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(23) = User_Company_
        '   24. Manager
        Dim User_mgr As New MyCommandItem
        User_mgr.DisplayName = "Manager"
        ' The manager is typed as text. Unlike Connect as User at slot 37, this item sets no
        ' BrowseDialogType, so it does not get the Users browse type that slot has.
        User_mgr.Switch = "-mgr"
        User_mgr.Index = 24
        User_mgr.InputControlType = InputControlTypeEnum.TextBox
        User_mgr.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        User_mgr.AutoQuote = True
        User_mgr.SyntaxPosition = 27
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(24) = User_mgr
        '   25. home Directory
        Dim User_homeDir As New MyCommandItem
        User_homeDir.DisplayName = "Home Directory"
        ' -hmdir at position 28 and -hmdrv at position 29 are adjacent, so the home directory and
        ' its drive stay together in syntax order.
        User_homeDir.Switch = "-hmdir"
        User_homeDir.Index = 25
        ' Folder browsing is offered for the home directory, profile path and script path, but not
        ' for the home drive.
        User_homeDir.BrowseDialogType = Declarations.BrowseDialogTypeStruct.Folder
        User_homeDir.InputControlType = InputControlTypeEnum.TextBox
        User_homeDir.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        User_homeDir.AutoQuote = True
        User_homeDir.SyntaxPosition = 28
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(25) = User_homeDir
        '   26. homeDrive
        Dim User_homeDrive As New MyCommandItem
        User_homeDrive.DisplayName = "Home Drive"
        ' Home drive sets no BrowseDialogType, unlike slots 25, 27 and 28 around it, so it stays a
        ' plain typed value like the contact fields.
        User_homeDrive.Switch = "-hmdrv"
        User_homeDrive.Index = 26
        User_homeDrive.InputControlType = InputControlTypeEnum.TextBox
        User_homeDrive.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        User_homeDrive.AutoQuote = True
        User_homeDrive.SyntaxPosition = 29
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(26) = User_homeDrive
        '   27. Profile Path
        Dim User_ProfilePath As New MyCommandItem
        User_ProfilePath.DisplayName = "Profile Path"
        User_ProfilePath.Switch = "-profile"
        User_ProfilePath.Index = 27
        ' This is the same Folder browse type as slots 25 and 28. All three path items in this
        ' list use Folder, and the only other browse type here is Users on slot 37.
        User_ProfilePath.BrowseDialogType = Declarations.BrowseDialogTypeStruct.Folder
        User_ProfilePath.InputControlType = InputControlTypeEnum.TextBox
        User_ProfilePath.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        User_ProfilePath.AutoQuote = True
        User_ProfilePath.SyntaxPosition = 30
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(27) = User_ProfilePath
        '   28. script Path 
        Dim User_ScriptPath As New MyCommandItem
        User_ScriptPath.DisplayName = "Script Path"
        ' -loscr at slot 28, position 31, is the last item in colour group 2 and the last of the
        ' path fields.
        User_ScriptPath.Switch = "-loscr"
        User_ScriptPath.Index = 28
        User_ScriptPath.InputControlType = InputControlTypeEnum.TextBox
        User_ScriptPath.BrowseDialogType = Declarations.BrowseDialogTypeStruct.Folder
        User_ScriptPath.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        User_ScriptPath.AutoQuote = True
        User_ScriptPath.SyntaxPosition = 31
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(28) = User_ScriptPath
        '   29. must Change Pass
        Dim User_mustChangePass As New MyCommandItem
        User_mustChangePass.DisplayName = "Must Change Password"
        User_mustChangePass.Switch = "-mustchpwd"
        ' Uses the shared yes/no list, as do slots 30, 31, 32 and 34.
        User_mustChangePass.ComboBoxItems = Declarations.yesNoCombO_
        User_mustChangePass.Index = 29
        User_mustChangePass.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        ' Colour group 3 covers the password and account flags, slots 29 to 34.
        User_mustChangePass.PermanentBgColor = Declarations.globalItemGroup_3_BackgroundColoR_
        ' AutoQuote is on for the yes/no combos here, whereas the DSMOD Server list's yes/no item,
        ' -isgc, leaves it unset.
        User_mustChangePass.AutoQuote = True
        ' Position 32 follows the script path at 31, so the account flags begin right after the
        ' path fields in syntax order.
        User_mustChangePass.SyntaxPosition = 32
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(29) = User_mustChangePass
        '   30. Can change Password
        Dim User_canChangePass As New MyCommandItem
        User_canChangePass.DisplayName = "Can Change Password"
        User_canChangePass.Switch = "-canchpwd"
        User_canChangePass.ComboBoxItems = Declarations.yesNoCombO_
        User_canChangePass.Index = 30
        User_canChangePass.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        User_canChangePass.PermanentBgColor = Declarations.globalItemGroup_3_BackgroundColoR_
        User_canChangePass.AutoQuote = True
        User_canChangePass.SyntaxPosition = 33
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(30) = User_canChangePass
        '   31. Reversible Password
        Dim User_revPass As New MyCommandItem
        User_revPass.DisplayName = "Reversible Password"
        ' Slots 29 to 32 follow one pattern: a switch, the shared yes/no list, a combo box, colour
        ' group 3 and AutoQuote. Only the switch, label, slot and position change.
        User_revPass.Switch = "-reversiblepwd"
        User_revPass.ComboBoxItems = Declarations.yesNoCombO_
        User_revPass.Index = 31
        User_revPass.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        User_revPass.PermanentBgColor = Declarations.globalItemGroup_3_BackgroundColoR_
        User_revPass.AutoQuote = True
        User_revPass.SyntaxPosition = 34
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(31) = User_revPass
        '   32. password never Expires
        Dim User_noExpiresPassword As New MyCommandItem
        User_noExpiresPassword.DisplayName = "Password Never Expires"
        User_noExpiresPassword.Switch = "-pwdneverexpires"
        User_noExpiresPassword.ComboBoxItems = Declarations.yesNoCombO_
        User_noExpiresPassword.Index = 32
        User_noExpiresPassword.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        User_noExpiresPassword.PermanentBgColor = Declarations.globalItemGroup_3_BackgroundColoR_
        User_noExpiresPassword.AutoQuote = True
        User_noExpiresPassword.SyntaxPosition = 35
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(32) = User_noExpiresPassword
        '   33. acct Expires
        Dim User_AcctExpires As New MyCommandItem
        User_AcctExpires.DisplayName = "Account Expires"
        ' -acctexpires breaks the run of yes/no combos, which resumes at slot 34.
        User_AcctExpires.Switch = "-acctexpires"
        User_AcctExpires.Index = 33
        ' Account Expires sits in the yes/no colour group but takes free text, so it has no
        ' ComboBoxItems.
        User_AcctExpires.InputControlType = InputControlTypeEnum.TextBox
        User_AcctExpires.PermanentBgColor = Declarations.globalItemGroup_3_BackgroundColoR_
        User_AcctExpires.AutoQuote = True
        ' Position 36 sits between the yes/no flags at 35 and 37, so the free-text expiry value is
        ' ordered among them rather than after them.
        User_AcctExpires.SyntaxPosition = 36
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(33) = User_AcctExpires
        '   34. Account Disabled
        Dim User_AcctDisabled As New MyCommandItem
        ' Account Disabled returns to the yes/no pattern of slots 29 to 32 after the free-text
        ' expiry at slot 33.
        User_AcctDisabled.DisplayName = "Account Disabled"
        User_AcctDisabled.Switch = "-disabled"
        User_AcctDisabled.ComboBoxItems = Declarations.yesNoCombO_
        User_AcctDisabled.Index = 34
        User_AcctDisabled.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        User_AcctDisabled.PermanentBgColor = Declarations.globalItemGroup_3_BackgroundColoR_
        User_AcctDisabled.AutoQuote = True
        ' Position 37 is the last account flag. The connection settings start at 38 with the
        ' server.
        User_AcctDisabled.SyntaxPosition = 37
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(34) = User_AcctDisabled
        '   35. server
        Dim User_server As New MyCommandItem
        User_server.DisplayName = "Server"
        User_server.Switch = "-s"
        ' The DSMOD Server list has the same -s item at its slot 3, with the same shared group 68
        ' and the same "-d-" exclusion, so the two lists set up the server switch alike.
        User_server.Index = 35
        ' SharedValuesGroupIndex 68 to 72 go to -s, -d, -u, -p and -q, and -c has none. Changing a
        ' number moves the item into a different shared group.
        User_server.SharedValuesGroupIndex = 68
        User_server.InputControlType = InputControlTypeEnum.TextBox
        ' Server and domain name each other in ExclusiveList ("-d-" here, "-s-" on slot 36), so
        ' the two are treated as mutually exclusive. Keep the pair in step if either switch
        ' changes.
        User_server.ExclusiveList = "-d-"
        ' Colour group 4 covers the connection settings, slots 35 to 38.
        User_server.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        User_server.AutoQuote = True
        ' The connection switches take positions 38 to 41 in the order -s, -d, -u, -p, directly
        ' after Account Disabled at 37.
        User_server.SyntaxPosition = 38
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(35) = User_server
        '   36. domain
        Dim User_domain As New MyCommandItem
        User_domain.DisplayName = "Domain"
        User_domain.Switch = "-d"
        User_domain.Index = 36
        ' Group 69 is also the number on -d in the DSMOD Server list, so Domain sits in one shared
        ' group across both lists.
        User_domain.SharedValuesGroupIndex = 69
        User_domain.InputControlType = InputControlTypeEnum.TextBox
        User_domain.ExclusiveList = "-s-"
        User_domain.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        User_domain.AutoQuote = True
        User_domain.SyntaxPosition = 39
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(36) = User_domain
        '   37. U 
        Dim User_u As New MyCommandItem
        User_u.DisplayName = "Connect as User"
        User_u.Switch = "-u"
        ' -u here and -p at slot 38 make up the connection credentials, in adjacent slots 37 and
        ' 38 with positions 40 and 41.
        User_u.Index = 37
        ' Browses for a user account rather than a folder.
        User_u.BrowseDialogType = Declarations.BrowseDialogTypeStruct.Users
        ' Group 70 matches the -u item in the DSMOD Server list. That item has no
        ' BrowseDialogType, so only this list attaches the Users browse type to -u.
        User_u.SharedValuesGroupIndex = 70
        User_u.InputControlType = InputControlTypeEnum.TextBox
        User_u.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        User_u.AutoQuote = True
        User_u.SyntaxPosition = 40
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(37) = User_u
        '   38. password 
        Dim User_p As New MyCommandItem
        User_p.DisplayName = "Password"
        User_p.Switch = "-p"
        User_p.Index = 38
        ' Group 71 matches -p in the DSMOD Server list, which is also marked IsPassword there.
        User_p.SharedValuesGroupIndex = 71
        User_p.InputControlType = InputControlTypeEnum.TextBox
        ' This keeps the item in step with slot 10. Both password values are flagged, though they
        ' go with different switches: -p here and -pwd there.
        User_p.IsPassword = True
        User_p.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        User_p.AutoQuote = True
        User_p.SyntaxPosition = 41
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(38) = User_p
        '   39. c
        Dim User_c As New MyCommandItem
        User_c.DisplayName = "Continuous Mode"
        User_c.Switch = "-c"
        ' The DSMOD Server list's -c item also has no shared group, so the two lists agree on
        ' continuous mode as they do on the other connection switches.
        User_c.Index = 39
        ' Checkbox flags carry no value, so AutoQuote is left unset on slots 39 and 40.
        User_c.InputControlType = Declarations.InputControlTypeEnum.CheckBox
        ' Colour group 5 covers slots 39 to 41: continuous, quiet and the format choice.
        User_c.PermanentBgColor = Declarations.globalItemGroup_5_BackgroundColoR_
        ' Positions 42 and 43 for -c and -q follow the last connection switch, -p at 41.
        User_c.SyntaxPosition = 42
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(39) = User_c
        '   40. q 
        Dim User_q As New MyCommandItem
        User_q.DisplayName = "Quiet Mode"
        User_q.Switch = "-q"
        User_q.Index = 40
        ' Group 72 is also the value on -q in the DSMOD Server list, which makes -q the only
        ' checkbox in either list with a shared group.
        User_q.SharedValuesGroupIndex = 72
        User_q.InputControlType = Declarations.InputControlTypeEnum.CheckBox
        User_q.PermanentBgColor = Declarations.globalItemGroup_5_BackgroundColoR_
        User_q.SyntaxPosition = 43
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(40) = User_q
        '   41. uc, uco, uci
        Dim User_uc_uco_uci As New MyCommandItem
        User_uc_uco_uci.DisplayName = "Input/Output Format"
        ' Left empty because each entry in the list below carries its own switch: -uc, -uco or
        ' -uci.
        User_uc_uco_uci.Switch = ""
        User_uc_uco_uci.Index = 41
        User_uc_uco_uci.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        ' The only item here with this flag set, since its value text is itself a switch.
        User_uc_uco_uci.ForceTextValueColorToSwitchColor = True
        User_uc_uco_uci.PermanentBgColor = Declarations.globalItemGroup_5_BackgroundColoR_
        ' Position 44 puts the format choice after the mode flags and just before Help at 45.
        User_uc_uco_uci.SyntaxPosition = 44
        ' ReDim to bound 2 gives three entries, and Count on the next line must stay 3 to match.
        ' This list is built here rather than taken from yesNoCombO_.
        ReDim User_uc_uco_uci.ComboBoxItems.Item(2)
        User_uc_uco_uci.ComboBoxItems.Count = 3
        ' The three entries match those in the DSMOD Server list's format item, in the same order
        ' (UC, UCO and UCI), each paired with the switch made from the same letters.
        User_uc_uco_uci.ComboBoxItems.Item(0).DisplayName = "UC"
        User_uc_uco_uci.ComboBoxItems.Item(0).Switch = "-uc"
        User_uc_uco_uci.ComboBoxItems.Item(1).DisplayName = "UCO"
        User_uc_uco_uci.ComboBoxItems.Item(1).Switch = "-uco"
        User_uc_uco_uci.ComboBoxItems.Item(2).DisplayName = "UCI"
        User_uc_uco_uci.ComboBoxItems.Item(2).Switch = "-uci"
        ' The item is stored only after its combo list is built, so when this line runs, slot 41's
        ' item already has all three entries in place.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(41) = User_uc_uco_uci
        '   42. Explain 
        Dim User_Help_ As New MyCommandItem
        User_Help_.DisplayName = "Help"
        ' Help comes last (SyntaxPosition 45), uses its own colour and sets no input control or
        ' AutoQuote. It is marked to run on double-click.
        User_Help_.Switch = "/?"
        ' Index 42 is the array's upper bound, so Help fills the last slot the allocation allows.
        ' An option added later must come before it, which pushes Help's Index and SyntaxPosition
        ' up by one.
        User_Help_.Index = 42
        User_Help_.ExecuteOnDBLClick = True
        User_Help_.IsHelpItem = True
        ' The DSMOD Server list gives its Help item this same colour, which is separate from the
        ' five group colours used for the options.
        User_Help_.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        User_Help_.SyntaxPosition = 45
        ' This last write completes all 43 slots, the number Count was set to at the start, so
        ' every counted slot now holds an item built in this function.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection.Item(42) = User_Help_

    End Function


End Module
