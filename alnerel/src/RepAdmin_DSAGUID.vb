''' <summary>
''' Builds the option list for the dsaguid command as a MyCommandItemCollection. It holds a DSA_List
''' combo of twelve target selectors, then three text boxes for the site, NC or FSMO value that
''' follow that choice, then a GUID box, a home-server box, credential and retry options, and a help
''' entry. Each block fills one item and appends it by growing the Item array one slot with ReDim
''' Preserve, so the array slot, the item's Index and the order of creation always agree. Syntax
''' positions count up from globalNextSyntaxPosition_. Combo option indices come from
''' IncrementComboIndex, which is reset once before the options are added.
''' </summary>
Module RepAdmin_DSAGUID

    ''' <summary>
    ''' Builds and returns a fresh collection on each call. Of outside state it reads
    ''' globalNextSyntaxPosition_ and the colour globals, and it calls IncrementComboIndex. Ten
    ''' blocks run, so the result has Count 10 and indices 0 to 9.
    ''' </summary>
    Function InitializeRepAdminDSAGUIDData() As MyCommandItemCollection
        Dim myCmdCollection As New MyCommandItemCollection
        Dim myCmdItem As New MyCommandItem
        With myCmdCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies below the first slot, 0, so at build time this index names no item in the
            ' array.
            .CurrentlySelectedItemIndex = -1
        End With
        Dim myNewCmdItem As MyCommandItem
        ' Starts at -1 because every block raises it before use. The first item therefore lands in
        ' slot 0, and at the end myCmdIndex + 1 equals the number of items.
        Dim myCmdIndex As Integer = -1
        ' Local copy of the shared base; the global itself is never changed here. Each block adds
        ' one first, so with a base of 100 DSA_List gets 101, GUID 105 and Retry 109.
        Dim mySyntaxPosition As Integer = globalNextSyntaxPosition_
        'NTDSGUID------------------------------------------------------------------------------------------------------>
        myCmdItem = InitializeMyCommandItem
        myCmdIndex += 1
        mySyntaxPosition += 1
        myCmdItem.Index = myCmdIndex
        myCmdItem.DisplayName = "DSA_List"
        myCmdItem.InputControlType = InputControlTypeEnum.ComboBox
        myCmdItem.AutoQuote = True
        ' Must run before the SetComboBoxData lines. Each of those evaluates
        ' IncrementComboIndex(False, False) as its argument before SetComboBoxData runs, so the
        ' order of these twelve lines fixes each option's index. Inserting or moving a line shifts
        ' the index of every option after it.
        IncrementComboIndex(True, True)  '2nd call to set index=0 in RepAdminComboBoxIndex stack
        ' The second string is the option's value. The site:, nc:, pnc:, mnc: and fsmo_ values set
        ' here are the same tokens that the DependencyPolicies strings below name, so renaming a
        ' value means changing those strings to match.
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
        ' ReDim Preserve grows Item to myCmdIndex + 1 slots and keeps the items already stored.
        ' This grow-then-assign pair closes every block and only works after myCmdIndex has been
        ' raised.
        ReDim Preserve myCmdCollection.Item(myCmdIndex)
        myCmdCollection.Item(myCmdIndex) = myCmdItem
        'Site name------------------------------------------------------------------------------------------------------>
        myCmdItem = InitializeMyCommandItem
        myCmdIndex += 1
        mySyntaxPosition += 1
        myCmdItem.Index = myCmdIndex
        myCmdItem.DisplayName = "Site name"
        ' The site: token is the value of the combo's "All DSAs in site" option, which links this
        ' required box to that choice.
        myCmdItem.DependencyPolicies = "site:^1~2"
        myCmdItem.InputControlType = InputControlTypeEnum.TextBox
        myCmdItem.AutoQuote = True
        myCmdItem.IsRequired = True
        ' The combo values it pairs with end in a colon, such as site:. This flag marks the typed
        ' text as joined to the text before it rather than set apart.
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
        ' Three comma-separated tokens, one for each NC-hosting combo option, all with the same
        ' ^1~2 suffix, so any of those three choices links to this box.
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
        ' Lists four of the six fsmo_ values: pdc, rid, im and istg. Unlike Site name and NC, this
        ' box does not set IsRequired.
        myCmdItem.DependencyPolicies = "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2"
        myCmdItem.InputControlType = InputControlTypeEnum.TextBox
        myCmdItem.AutoQuote = True
        myCmdItem.ConcatenateTextValueToPrevText = True
        myCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCmdItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCmdCollection.Item(myCmdIndex)
        myCmdCollection.Item(myCmdIndex) = myCmdItem
        'DSA GUID------------------------------------------------------------------------------------------------------>
        myCmdItem = InitializeMyCommandItem
        myCmdIndex += 1
        mySyntaxPosition += 1
        myCmdItem.Index = myCmdIndex
        ' The only text box in this builder with neither a Switch nor DependencyPolicies. It is
        ' also the only item given the group 4 background.
        myCmdItem.DisplayName = "GUID"
        myCmdItem.AutoQuote = True
        myCmdItem.InputControlType = InputControlTypeEnum.TextBox
        myCmdItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        myCmdItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCmdCollection.Item(myCmdIndex)
        myCmdCollection.Item(myCmdIndex) = myCmdItem
        'Home Server ------------------------------------------------------------------------------------------------------>
        myCmdItem = InitializeMyCommandItem
        myCmdIndex += 1
        mySyntaxPosition += 1
        myCmdItem.Index = myCmdIndex
        myCmdItem.DisplayName = "Home server DNS name"
        ' The switch ends in a colon and the value is joined to it, so the typed DNS name follows
        ' /homeserver: directly.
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
        ' The user, password and retry items carry group numbers 5, 6 and 74 in every builder in
        ' this document. A change to one of these numbers has to be made in each builder to keep
        ' them alike.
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
        ' The token here is the /u: Switch of the Domain\User item, not a combo value. The two
        ' strings must stay equal for this required password to stay linked to that item.
        myCmdItem.DependencyPolicies = "/u:^1~2"
        myCmdItem.Switch = "/pw:"
        myCmdItem.SharedValuesGroupIndex = 6
        myCmdItem.IsRequired = True
        myCmdItem.ConcatenateTextValueToPrevText = True
        myCmdItem.InputControlType = InputControlTypeEnum.TextBox
        ' The value is flagged as a password. AutoQuote is not set on this item, unlike on the
        ' user item.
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
        myNewCmdItem.Switch = "/help:dsaguid"
        myNewCmdItem.ExecuteOnDBLClick = True
        myNewCmdItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        myNewCmdItem.IsHelpItem = True
        ' Uses the unraised base rather than mySyntaxPosition. With a base of 100, help gets 100
        ' while the other nine items get 101 to 109, giving it the lowest position in the
        ' collection.
        myNewCmdItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve myCmdCollection.Item(myCmdIndex)
        myCmdCollection.Item(myCmdIndex) = myNewCmdItem
        '------------------------------------------------------------->
        myCmdCollection.Count = myCmdIndex + 1
        Return myCmdCollection
    End Function

End Module
