''' <summary>
''' Builds the input items for a trust display command: a DSA_List combo of target prefixes, text
''' fields that apply when a matching prefix is chosen, home server, credential and retry options,
''' and a Help item. Items are created one by one, given a running index from 0, added by growing
''' the collection's array with ReDim Preserve, and given syntax positions above
''' globalNextSyntaxPosition_. The field layout matches the first module here, and only the Help
''' switch differs.
''' </summary>
Module RepAdmin_Show_Trust
    ''' <summary>
    ''' Each call makes a fresh collection; globalNextSyntaxPosition_ is read as the base and is not
    ''' advanced here.
    ''' </summary>
    Public Function InitializeRepAdminShowTrustData() As MyCommandItemCollection
        Dim ReturnCmd As MyCommandItem
        Dim cmdCollection As MyCommandItemCollection, cmdItem As MyCommandItem
        Dim i As Integer, MySyntaxId As Integer

        cmdCollection = New MyCommandItemCollection
        With cmdCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' With indexes starting at 0, -1 marks that no item is selected yet.
            .CurrentlySelectedItemIndex = -1
        End With

        cmdItem = New MyCommandItem

        ' Begins at -1 so the first increment gives index 0.
        i = -1
        ' If the base is N, DSA_List gets N + 1 and each later data item one more, up to N + 8 for
        ' Retry.
        MySyntaxId = globalNextSyntaxPosition_

        cmdItem = InitializeMyCommandItem()
        i = i + 1
        MySyntaxId = MySyntaxId + 1

        With cmdItem
            .Index = i
            .DisplayName = "DSA_List"
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .AutoQuote = True

            ' The (True, True) call comes once before any entry; every entry below gets its index
            ' from a separate (False, False) call, in the order shown.
            IncrementComboIndex(True, True)
            ' These entry values are the keys used by the DependencyPolicies of the Site name, NC
            ' and FSMO fields.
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

        ' Grows the array to i + 1 slots while keeping earlier items, so the Item(i) store that
        ' follows stays in range.
        ReDim Preserve cmdCollection.Item(i)
        cmdCollection.Item(i) = cmdItem


        'SITE NAME
        cmdItem = InitializeMyCommandItem()
        i = i + 1
        MySyntaxId = MySyntaxId + 1
        With cmdItem
            .Index = i
            .DisplayName = "Site name"
            ' Applies to the "site:" entry; marked required.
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
            ' Applies to the "nc:", "pnc:" and "mnc:" entries; marked required.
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
            ' Lists four FSMO entries but not fsmo_dnm or fsmo_schema, and is not required.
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
            ' Uses the same SharedValuesGroupIndex as the matching item in the other modules of
            ' this document.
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
            ' Tied to the "/u:" Switch of the Domain\User item.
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


        ' Help comes from New, not InitializeMyCommandItem, so none of that helper's settings
        ' apply to it.
        ReturnCmd = New MyCommandItem
        i = i + 1
        MySyntaxId = MySyntaxId + 1

        With ReturnCmd
            .Index = i
            .DisplayName = "Help"

            .Switch = "/help:showtrust"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' The base N itself is used here, so Help's syntax position sits below all eight data
            ' items even though its Index is 8.
            .SyntaxPosition = globalNextSyntaxPosition_
        End With
        ReDim Preserve cmdCollection.Item(i)
        cmdCollection.Item(i) = ReturnCmd

        ' Indexes 0 to 8 give a Count of 9.
        cmdCollection.Count = i + 1
        InitializeRepAdminShowTrustData = cmdCollection
    End Function
End Module
