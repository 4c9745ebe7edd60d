''' <summary>
''' Builds the input items for one command's form: a DSA_List selector whose combo entries carry
''' short target prefixes, text fields tied to those prefixes, home server, credential and retry
''' options, and a closing Help item. Each item is made by InitializeMyCommandItem, numbered by a
''' running index, added by growing the collection's array with ReDim Preserve, and given the next
''' syntax position counted up from globalNextSyntaxPosition_. Count is set once at the end from the
''' last index used, so it must stay the final step.
''' </summary>
Module RepAdmin_Show_RetInvocIDs
    ''' <summary>
    ''' Returns a new collection on each call and does not change globalNextSyntaxPosition_; it only
    ''' reads it as the base for the syntax positions.
    ''' </summary>
    Public Function InitializeRepAdminShowRetInvocIDsData() As MyCommandItemCollection
        Dim ReturnCmd As MyCommandItem
        Dim cmdCollection As MyCommandItemCollection, cmdItem As MyCommandItem
        Dim i As Integer, MySyntaxId As Integer

        cmdCollection = New MyCommandItemCollection
        ' -1 lies below the first item index of 0, so the collection starts with no item selected.
        With cmdCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With

        cmdItem = New MyCommandItem

        ' Starting at -1 makes the first increment give 0, so each item's Index, its array slot
        ' and the closing Count = i + 1 stay in step.
        i = -1
        ' With a base of N, the data items get N + 1 upward in creation order: DSA_List is N + 1
        ' and Retry is N + 8.
        MySyntaxId = globalNextSyntaxPosition_

        cmdItem = InitializeMyCommandItem()
        i = i + 1
        MySyntaxId = MySyntaxId + 1

        With cmdItem
            .Index = i
            .DisplayName = "DSA_List"
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .AutoQuote = True

            ' One IncrementComboIndex(True, True) call comes before the entries, and each entry
            ' then takes its index from its own IncrementComboIndex(False, False) call in the
            ' order listed.
            IncrementComboIndex(True, True)
            ' The short values such as "site:", "nc:" and "fsmo_pdc:" are the keys that the items
            ' below name in their DependencyPolicies.
            SetComboBoxData(.ComboBoxItems, "All DSAs in the enterprise/forest/configuration set", "*", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "All DSAs in site", "site:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "All GCs in the enterprise", "gc:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "All DSAs hosting NC", "nc:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "All DSAs hosting a partial copy of NC", "pnc:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "All DSAs hosting a master copy of NC", "mnc:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "FSMO PDC", "fsmo_pdc:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "FSMO DNM", "fsmo_dnm:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "FSMO Schema", "fsmo_schema:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "FSMO RID", "fsmo_rid:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "FSMO IM", "fsmo_im:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "FSMO ISTG", "fsmo_istg:", IncrementComboIndex(False, False))

            .ForceTextValueColorToSwitchColor = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = MySyntaxId
        End With

        ' ReDim Preserve widens the array to i + 1 slots and keeps the items already stored;
        ' assigning Item(i) before it would fall outside the array.
        ReDim Preserve cmdCollection.Item(i)
        cmdCollection.Item(i) = cmdItem


        'SITE NAME
        cmdItem = InitializeMyCommandItem()
        i = i + 1
        MySyntaxId = MySyntaxId + 1
        With cmdItem
            .Index = i
            .DisplayName = "Site name"
            ' Tied to the "site:" entry of DSA_List and marked required.
            .DependencyPolicies = "site:^1~2"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = MySyntaxId
        End With
        ReDim Preserve cmdCollection.Item(i)
        cmdCollection.Item(i) = cmdItem

        'NamingContext
        cmdItem = InitializeMyCommandItem()
        i = i + 1
        MySyntaxId = MySyntaxId + 1
        With cmdItem
            .Index = i
            .DisplayName = "NC"
            ' Tied to any of the three naming-context entries, "nc:", "pnc:" and "mnc:", and
            ' required like Site name.
            .DependencyPolicies = "nc:^1~2,pnc:^1~2,mnc:^1~2"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = MySyntaxId
        End With
        ReDim Preserve cmdCollection.Item(i)
        cmdCollection.Item(i) = cmdItem

        'FSMO DN/RDN
        cmdItem = InitializeMyCommandItem()
        i = i + 1
        MySyntaxId = MySyntaxId + 1
        With cmdItem
            .Index = i
            .DisplayName = "FSMO DN/RDN"
            ' Only the pdc, rid, im and istg entries are listed; fsmo_dnm and fsmo_schema are not,
            ' and unlike the two fields above this one is not marked required.
            .DependencyPolicies = "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2"
            .InputControlType = InputControlTypeEnum.TextBox

            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = MySyntaxId
        End With
        ReDim Preserve cmdCollection.Item(i)
        cmdCollection.Item(i) = cmdItem


        cmdItem = InitializeMyCommandItem()
        i = i + 1
        MySyntaxId = MySyntaxId + 1
        With cmdItem
            .Index = i
            .DisplayName = "Home server DNS name"
            .Switch = "/homeserver:"
            .InputControlType = InputControlTypeEnum.TextAndCheckBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = MySyntaxId
        End With
        ReDim Preserve cmdCollection.Item(i)
        cmdCollection.Item(i) = cmdItem

        cmdItem = InitializeMyCommandItem()
        i = i + 1
        MySyntaxId = MySyntaxId + 1
        With cmdItem
            .Index = i
            .DisplayName = "Domain\User"
            .Switch = "/u:"
            .AutoQuote = True
            ' The credential and retry items use the same SharedValuesGroupIndex values (5, 6, 74)
            ' in each module of this document.
            .SharedValuesGroupIndex = 5
            .ConcatenateTextValueToPrevText = True
            .InputControlType = InputControlTypeEnum.TextBox
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = MySyntaxId
        End With
        ReDim Preserve cmdCollection.Item(i)
        cmdCollection.Item(i) = cmdItem

        cmdItem = InitializeMyCommandItem()
        i = i + 1
        MySyntaxId = MySyntaxId + 1
        With cmdItem
            .Index = i
            .DisplayName = "User's password"
            ' "/u:" is the Switch of the Domain\User item just above, so the password field is
            ' tied to that item rather than to a combo entry.
            .DependencyPolicies = "/u:^1~2"
            .Switch = "/pw:"
            .SharedValuesGroupIndex = 6
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .InputControlType = InputControlTypeEnum.TextBox
            .IsPassword = True
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = MySyntaxId
        End With
        ReDim Preserve cmdCollection.Item(i)
        cmdCollection.Item(i) = cmdItem

        cmdItem = InitializeMyCommandItem()
        i = i + 1
        MySyntaxId = MySyntaxId + 1
        With cmdItem
            .Index = i
            .DisplayName = "Retry failed DC binding"
            .Switch = "/retry"
            .InputControlType = InputControlTypeEnum.CheckBox
            .SharedValuesGroupIndex = 74
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = MySyntaxId
        End With
        ReDim Preserve cmdCollection.Item(i)
        cmdCollection.Item(i) = cmdItem


        ' Help is made with New, not InitializeMyCommandItem, so it starts from the type's own
        ' defaults and not from whatever that helper sets.
        ReturnCmd = New MyCommandItem
        i = i + 1
        MySyntaxId = MySyntaxId + 1

        With ReturnCmd
            .Index = i
            .DisplayName = "Help"

            .Switch = "/help:showsig"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Uses the base itself rather than MySyntaxId: with a base of N, Help gets N, below
            ' every data item, while its Index is still the last one.
            .SyntaxPosition = globalNextSyntaxPosition_
        End With
        ReDim Preserve cmdCollection.Item(i)
        cmdCollection.Item(i) = ReturnCmd

        ' Nine items sit at indexes 0 to 8 here, so Count becomes 9.
        cmdCollection.Count = i + 1
        InitializeRepAdminShowRetInvocIDsData = cmdCollection
    End Function
End Module
