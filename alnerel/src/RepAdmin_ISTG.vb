''' <summary>
''' Builds the option list for the istg command as a MyCommandItemCollection. It holds a
''' twelve-option DSA_List combo, the site, NC and FSMO text boxes linked to that choice, a Verbose
''' check box, a home-server box, the user, password and retry options, and a help entry. Each item
''' is filled and then appended by growing the Item array one slot with ReDim Preserve, which keeps
''' the slot equal to the item's Index. Syntax positions rise from globalNextSyntaxPosition_. The
''' combo indices come from IncrementComboIndex after one reset call.
''' </summary>
Module RepAdmin_ISTG

    ''' <summary>
    ''' Returns a new collection on each call. Ten blocks run, so Count is 10 and the indices run 0
    ''' to 9.
    ''' </summary>
    Function InitializeRepAdminISTGData() As MyCommandItemCollection
        Dim myCmdCollection As New MyCommandItemCollection
        Dim myCmdItem As New MyCommandItem
        With myCmdCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 is below the first slot, so no item is named by it at build time.
            .CurrentlySelectedItemIndex = -1
        End With
        Dim myNewCmdItem As MyCommandItem
        ' Raised at the start of each block, so the first item takes slot 0 and the last value
        ' plus one is the count.
        Dim myCmdIndex As Integer = -1
        ' Local copy of the base, raised before each item: with a base of 20, DSA_List gets 21,
        ' Verbose 25 and Retry 29. The global is not changed.
        Dim mySyntaxPosition As Integer = globalNextSyntaxPosition_
        'ISTG------------------------------------------------------------------------------------------------------>
        myCmdItem = InitializeMyCommandItem
        myCmdIndex += 1
        mySyntaxPosition += 1
        myCmdItem.Index = myCmdIndex
        myCmdItem.DisplayName = "DSA_List"
        myCmdItem.InputControlType = InputControlTypeEnum.ComboBox
        myCmdItem.AutoQuote = True
        ' Must precede the option lines. Each SetComboBoxData call evaluates
        ' IncrementComboIndex(False, False) for its index before running, so these twelve lines
        ' take their indices in the order written. Adding or moving one renumbers every option
        ' after it.
        IncrementComboIndex(True, True)  '2nd call to set index=0 in RepAdminComboBoxIndex stack
        ' The second string is the option's value. The site:, nc:, pnc:, mnc: and fsmo_ values
        ' here are the tokens named again in the DependencyPolicies below.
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
        ' Grows Item to myCmdIndex + 1 slots, keeping the items stored so far. The next line fills
        ' the new slot.
        ReDim Preserve myCmdCollection.Item(myCmdIndex)
        myCmdCollection.Item(myCmdIndex) = myCmdItem
        'Site name------------------------------------------------------------------------------------------------------>
        myCmdItem = InitializeMyCommandItem
        myCmdIndex += 1
        mySyntaxPosition += 1
        myCmdItem.Index = myCmdIndex
        myCmdItem.DisplayName = "Site name"
        ' Points at the "All DSAs in site" value, linking this required box to that option.
        myCmdItem.DependencyPolicies = "site:^1~2"
        myCmdItem.InputControlType = InputControlTypeEnum.TextBox
        myCmdItem.AutoQuote = True
        myCmdItem.IsRequired = True
        ' The combo values end in a colon, such as site:, and this flag marks the typed text as
        ' joined onto the text before it.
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
        ' Three tokens, one for each of the combo options nc:, pnc: and mnc:.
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
        ' Four of the six fsmo_ values are listed; fsmo_dnm and fsmo_schema are not. Unlike Site
        ' name and NC, this box does not set IsRequired.
        myCmdItem.DependencyPolicies = "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2"
        myCmdItem.InputControlType = InputControlTypeEnum.TextBox
        myCmdItem.AutoQuote = True
        myCmdItem.ConcatenateTextValueToPrevText = True
        myCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCmdItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCmdCollection.Item(myCmdIndex)
        myCmdCollection.Item(myCmdIndex) = myCmdItem
        '/verbose------------------------------------------------------------------------------------------------------>
        myCmdItem = InitializeMyCommandItem
        myCmdIndex += 1
        mySyntaxPosition += 1
        myCmdItem.Index = myCmdIndex
        myCmdItem.DisplayName = "Verbose"
        ' The only item in this document's builders with the /verbose switch. It is a plain check
        ' box with no SharedValuesGroupIndex.
        myCmdItem.Switch = "/verbose"
        myCmdItem.InputControlType = InputControlTypeEnum.CheckBox
        myCmdItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        myCmdItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCmdCollection.Item(myCmdIndex)
        myCmdCollection.Item(myCmdIndex) = myCmdItem
        'Home Server ------------------------------------------------------------------------------------------------------>
        myCmdItem = InitializeMyCommandItem
        myCmdIndex += 1
        mySyntaxPosition += 1
        myCmdItem.Index = myCmdIndex
        myCmdItem.DisplayName = "Home server DNS name"
        ' The switch ends in a colon and the value is joined straight onto it.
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
        ' Groups 5, 6 and 74 are given to the user, password and retry items in each builder here.
        ' Change them together.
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
        ' Names the /u: Switch of the user item, not a combo value. Both strings must stay equal.
        myCmdItem.DependencyPolicies = "/u:^1~2"
        myCmdItem.Switch = "/pw:"
        myCmdItem.SharedValuesGroupIndex = 6
        myCmdItem.IsRequired = True
        myCmdItem.ConcatenateTextValueToPrevText = True
        myCmdItem.InputControlType = InputControlTypeEnum.TextBox
        ' Marks the value as a password. AutoQuote is not set on it.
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
        myNewCmdItem.Switch = "/help:istg"
        myNewCmdItem.ExecuteOnDBLClick = True
        myNewCmdItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        myNewCmdItem.IsHelpItem = True
        ' Uses the unraised base rather than mySyntaxPosition, so with a base of 20 help gets 20
        ' while the other items get 21 to 29.
        myNewCmdItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve myCmdCollection.Item(myCmdIndex)
        myCmdCollection.Item(myCmdIndex) = myNewCmdItem
        '------------------------------------------------------------->
        myCmdCollection.Count = myCmdIndex + 1
        Return myCmdCollection
    End Function

End Module
