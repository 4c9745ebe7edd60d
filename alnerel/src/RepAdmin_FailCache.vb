''' <summary>
''' Builds the option list for the failcache command as a MyCommandItemCollection. It holds a
''' twelve-option DSA_List combo, the site, NC and FSMO text boxes linked to that choice, a
''' home-server box, the user, password and retry options, and a help entry. Unlike the dsaguid
''' builder, it has no GUID box. Items are appended one slot at a time with ReDim Preserve, so the
''' array slot matches each Index. Syntax positions rise from globalNextSyntaxPosition_.
''' </summary>
Module RepAdmin_FailCache

    ''' <summary>
    ''' Returns a new collection on each call. Nine blocks run, so Count is 9 and the indices run 0
    ''' to 8.
    ''' </summary>
    Function InitializeRepAdminFailCacheData() As MyCommandItemCollection
        Dim myCmdCollection As New MyCommandItemCollection
        Dim myCmdItem As New MyCommandItem
        With myCmdCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 is below slot 0, so no item in the array is named by it at build time.
            .CurrentlySelectedItemIndex = -1
        End With
        Dim myNewCmdItem As MyCommandItem
        ' Raised before each block, so the first item gets slot 0 and the final value plus one is
        ' the item count.
        Dim myCmdIndex As Integer = -1
        ' Copy of the shared base, raised before each item: with a base of 50, DSA_List gets 51
        ' and Retry gets 58. The global is left unchanged.
        Dim mySyntaxPosition As Integer = globalNextSyntaxPosition_
        'FAILCACHE------------------------------------------------------------------------------------------------------>
        myCmdItem = InitializeMyCommandItem
        myCmdIndex += 1
        mySyntaxPosition += 1
        myCmdItem.Index = myCmdIndex
        myCmdItem.DisplayName = "DSA_List"
        myCmdItem.InputControlType = InputControlTypeEnum.ComboBox
        myCmdItem.AutoQuote = True
        ' Must come before the option lines. Each SetComboBoxData call evaluates
        ' IncrementComboIndex(False, False) for its index first, so the line order decides every
        ' option's index, and moving a line renumbers all the options after it.
        IncrementComboIndex(True, True)   '2nd call to set index=0 in RepAdminComboBoxIndex stack
        ' The second string is the value. The tokens site:, nc:, pnc:, mnc: and fsmo_... reappear
        ' in the DependencyPolicies below and must match them exactly.
        SetComboBoxData(myCmdItem.ComboBoxItems, "All DSAs in the enterprise/forest/configuration set", "*", IncrementComboIndex(False, False))
        SetComboBoxData(myCmdItem.ComboBoxItems, "All DSAs in site", "site:", IncrementComboIndex(False, False))
        SetComboBoxData(myCmdItem.ComboBoxItems, "All GCs in the enterprise", "gc:", IncrementComboIndex(False, False))
        SetComboBoxData(myCmdItem.ComboBoxItems, "All DSAs hosting NC", "nc:", IncrementComboIndex(False, False))
        SetComboBoxData(myCmdItem.ComboBoxItems, "All DSAs hosting a partial copy of NC", "pnc:", IncrementComboIndex(False, False))
        SetComboBoxData(myCmdItem.ComboBoxItems, "All DSAs hosting a master copy of NC", "mnc:", IncrementComboIndex(False, False))
        SetComboBoxData(myCmdItem.ComboBoxItems, "FSMO PDC", "fsmo_pdc:", IncrementComboIndex(False, False))
        SetComboBoxData(myCmdItem.ComboBoxItems, "FSMO DNM", "fsmo_dnm:", IncrementComboIndex(False, False))
        SetComboBoxData(myCmdItem.ComboBoxItems, "FSMO Schema", "fsmo_schema:", IncrementComboIndex(False, False))
        SetComboBoxData(myCmdItem.ComboBoxItems, "FSMO RID", "fsmo_rid:", IncrementComboIndex(False, False))
        SetComboBoxData(myCmdItem.ComboBoxItems, "FSMO IM", "fsmo_im:", IncrementComboIndex(False, False))
        SetComboBoxData(myCmdItem.ComboBoxItems, "FSMO ISTG", "fsmo_istg:", IncrementComboIndex(False, False))
        myCmdItem.ForceTextValueColorToSwitchColor = True
        myCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCmdItem.SyntaxPosition = mySyntaxPosition
        ' Grows Item to myCmdIndex + 1 slots while keeping earlier items. The assignment on the
        ' next line then fills the new last slot.
        ReDim Preserve myCmdCollection.Item(myCmdIndex)
        myCmdCollection.Item(myCmdIndex) = myCmdItem
        'Site name------------------------------------------------------------------------------------------------------>
        myCmdItem = InitializeMyCommandItem
        myCmdIndex += 1
        mySyntaxPosition += 1
        myCmdItem.Index = myCmdIndex
        myCmdItem.DisplayName = "Site name"
        ' Names the value of the "All DSAs in site" option, which links this required box to that
        ' choice.
        myCmdItem.DependencyPolicies = "site:^1~2"
        myCmdItem.InputControlType = InputControlTypeEnum.TextBox
        myCmdItem.AutoQuote = True
        myCmdItem.IsRequired = True
        myCmdItem.ConcatenateTextValueToPrevText = True
        myCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCmdItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCmdCollection.Item(myCmdIndex)
        myCmdCollection.Item(myCmdIndex) = myCmdItem
        'NC------------------------------------------------------------------------------------------------------>
        myCmdItem = InitializeMyCommandItem
        myCmdIndex += 1
        mySyntaxPosition += 1
        myCmdItem.Index = myCmdIndex
        myCmdItem.DisplayName = "NC"
        ' One comma-separated token for each of the three NC options of the combo.
        myCmdItem.DependencyPolicies = "nc:^1~2,pnc:^1~2,mnc:^1~2"
        myCmdItem.InputControlType = InputControlTypeEnum.TextBox
        myCmdItem.AutoQuote = True
        myCmdItem.IsRequired = True
        myCmdItem.ConcatenateTextValueToPrevText = True
        myCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCmdItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCmdCollection.Item(myCmdIndex)
        myCmdCollection.Item(myCmdIndex) = myCmdItem
        'FSMO DN/RDN------------------------------------------------------------------------------------------------------>
        myCmdItem = InitializeMyCommandItem
        myCmdIndex += 1
        mySyntaxPosition += 1
        myCmdItem.Index = myCmdIndex
        myCmdItem.DisplayName = "FSMO DN/RDN"
        ' Names four of the six fsmo_ values. fsmo_dnm and fsmo_schema are not listed, and this
        ' box is not marked required.
        myCmdItem.DependencyPolicies = "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2"
        myCmdItem.InputControlType = InputControlTypeEnum.TextBox
        myCmdItem.AutoQuote = True
        myCmdItem.ConcatenateTextValueToPrevText = True
        myCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCmdItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCmdCollection.Item(myCmdIndex)
        myCmdCollection.Item(myCmdIndex) = myCmdItem
        'Home Server ------------------------------------------------------------------------------------------------------>
        myCmdItem = InitializeMyCommandItem
        myCmdIndex += 1
        mySyntaxPosition += 1
        myCmdItem.Index = myCmdIndex
        myCmdItem.DisplayName = "Home server DNS name"
        ' The switch ends in a colon and the typed name is joined straight onto it.
        myCmdItem.Switch = "/homeserver:"
        myCmdItem.InputControlType = InputControlTypeEnum.TextBox
        myCmdItem.ConcatenateTextValueToPrevText = True '<-- after / !!!!
        myCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCmdItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCmdCollection.Item(myCmdIndex)
        myCmdCollection.Item(myCmdIndex) = myCmdItem
        'Domain\User -----------------------------------------------------------------------------------------------
        myCmdItem = InitializeMyCommandItem
        myCmdIndex += 1
        mySyntaxPosition += 1
        myCmdItem.Index = myCmdIndex
        myCmdItem.DisplayName = "Domain\User"
        myCmdItem.Switch = "/u:"
        myCmdItem.AutoQuote = True
        ' Numbers 5, 6 and 74 go to the user, password and retry items in each builder in this
        ' document. Keep them alike across the builders when changing one.
        myCmdItem.SharedValuesGroupIndex = 5
        myCmdItem.ConcatenateTextValueToPrevText = True
        myCmdItem.InputControlType = InputControlTypeEnum.TextBox
        myCmdItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        myCmdItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        myCmdItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCmdCollection.Item(myCmdIndex)
        myCmdCollection.Item(myCmdIndex) = myCmdItem
        'User's Password ------------------------------------------------------------------------------------------------------>
        myCmdItem = InitializeMyCommandItem
        myCmdIndex += 1
        mySyntaxPosition += 1
        myCmdItem.Index = myCmdIndex
        myCmdItem.DisplayName = "User's password"
        ' Refers to the /u: Switch of the user item above. The two strings must stay equal for the
        ' link to hold.
        myCmdItem.DependencyPolicies = "/u:^1~2"
        myCmdItem.Switch = "/pw:"
        myCmdItem.SharedValuesGroupIndex = 6
        myCmdItem.IsRequired = True
        myCmdItem.ConcatenateTextValueToPrevText = True
        myCmdItem.InputControlType = InputControlTypeEnum.TextBox
        ' Flags the value as a password. AutoQuote is not set here.
        myCmdItem.IsPassword = True
        myCmdItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        myCmdItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCmdCollection.Item(myCmdIndex)
        myCmdCollection.Item(myCmdIndex) = myCmdItem
        'retry------------------------------------------------------------------------------------------------------>
        myCmdItem = InitializeMyCommandItem
        myCmdIndex += 1
        mySyntaxPosition += 1
        myCmdItem.Index = myCmdIndex
        myCmdItem.DisplayName = "Retry failed DC binding"
        myCmdItem.Switch = "/retry"
        myCmdItem.InputControlType = InputControlTypeEnum.CheckBox
        myCmdItem.SharedValuesGroupIndex = 74
        myCmdItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        myCmdItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCmdCollection.Item(myCmdIndex)
        myCmdCollection.Item(myCmdIndex) = myCmdItem
        '/help------------------------------------------------------------------------------------------------------>
        myNewCmdItem = New MyCommandItem
        myCmdIndex += 1
        mySyntaxPosition += 1
        myNewCmdItem.Index = myCmdIndex
        myNewCmdItem.DisplayName = "Help"  'global help is stored on disk --------------------------------->NONDEF
        myNewCmdItem.Switch = "/help:failcache"
        myNewCmdItem.ExecuteOnDBLClick = True
        myNewCmdItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        myNewCmdItem.IsHelpItem = True
        ' Takes the unraised base, so with a base of 50 help gets 50, below the 51 to 58 given to
        ' the other items.
        myNewCmdItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve myCmdCollection.Item(myCmdIndex)
        myCmdCollection.Item(myCmdIndex) = myNewCmdItem
        '------------------------------------------------------------->
        myCmdCollection.Count = myCmdIndex + 1
        Return myCmdCollection
    End Function

End Module
