Option Strict Off
Option Explicit On

'CAUTION: Queues may change very rapidly and the output of repadmin /queue should be verified over time
'as spurious results may be obtained if the set changes in the midst of processing.

Module RepAdmin_Queue

    ''' <summary>
    ''' Builds the queue field list. The DSA_List combo picks a target class. The Site name, NC and
    ''' FSMO DN/RDN boxes after it hold the value that goes with that choice. Home server,
    ''' credentials, retry and help follow.
    ''' </summary>
    Public Function InitializeRepAdminQueueData() As MyCommandItemCollection
        Dim r_col As MyCommandItemCollection
        Dim r_item As MyCommandItem

        r_col = New MyCommandItemCollection
        r_col.ExtractDataOfSelectedItemOnly = False
        r_col.IsEndOfBranch = True
        ' -1 is below every valid item index, so the collection starts with no item selected.
        r_col.CurrentlySelectedItemIndex = -1

        r_item = New MyCommandItem

        Dim i As Integer = -1
        ' Item k gets SyntaxPosition globalNextSyntaxPosition_ + k + 1; for example, the NC box (k =
        ' 2) gets globalNextSyntaxPosition_ + 3. Only the help item takes globalNextSyntaxPosition_
        ' itself.
        Dim j As Integer = globalNextSyntaxPosition_
        '------syntax: repadmin /queue dsaname\dsa/gc
        '   OR: repadmin /queue
        '------------------------------
        'DSA object:
        '------------------------------
        'the generic quote character will be used by ApplyItemsInCollectionToSwitch() except if commented in it...
        '(i.e. the following is not wrapped within quotes in the final command)
        r_item = InitializeMyCommandItem()
        '------------------------------
        i = i + 1
        j = j + 1
        '------------------------------
        r_item.Index = i
        r_item.DisplayName = "DSA_List"
        r_item.InputControlType = InputControlTypeEnum.ComboBox
        '------------------------------
        r_item.AutoQuote = True
        'set and increment index == 0
        IncrementComboIndex(True, True)
        ' Entries are added in call order, each with the index IncrementComboIndex returns at that
        ' call, so inserting one moves every entry after it. The value strings are what the
        ' dependent boxes below name in their DependencyPolicies.
        SetComboBoxData(r_item.ComboBoxItems, "All DSAs in the enterprise/forest/configuration set", "*", IncrementComboIndex(False, False))
        SetComboBoxData(r_item.ComboBoxItems, "All DSAs in site", "site:", IncrementComboIndex(False, False))
        SetComboBoxData(r_item.ComboBoxItems, "All GCs in the enterprise", "gc:", IncrementComboIndex(False, False))
        SetComboBoxData(r_item.ComboBoxItems, "All DSAs hosting NC", "nc:", IncrementComboIndex(False, False))
        SetComboBoxData(r_item.ComboBoxItems, "All DSAs hosting a partial copy of NC", "pnc:", IncrementComboIndex(False, False))
        SetComboBoxData(r_item.ComboBoxItems, "All DSAs hosting a master copy of NC", "mnc:", IncrementComboIndex(False, False))
        'FSMO
        SetComboBoxData(r_item.ComboBoxItems, "FSMO PDC", "fsmo_pdc:", IncrementComboIndex(False, False))
        SetComboBoxData(r_item.ComboBoxItems, "FSMO DNM", "fsmo_dnm:", IncrementComboIndex(False, False))
        SetComboBoxData(r_item.ComboBoxItems, "FSMO Schema", "fsmo_schema:", IncrementComboIndex(False, False))
        SetComboBoxData(r_item.ComboBoxItems, "FSMO RID", "fsmo_rid:", IncrementComboIndex(False, False))
        SetComboBoxData(r_item.ComboBoxItems, "FSMO IM", "fsmo_im:", IncrementComboIndex(False, False))
        SetComboBoxData(r_item.ComboBoxItems, "FSMO ISTG", "fsmo_istg:", IncrementComboIndex(False, False))

        '------------------------------
        'special case: we want to give this item the forceTextValue colors.
        'NOTE: this case should be processed with care as [mandatory] permanent color data will be overriden
        r_item.ForceTextValueColorToSwitchColor = True
        'set item background color
        r_item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        '------------------------------
        'set the syntax position
        r_item.SyntaxPosition = j
        '------------------------------
        'add the item to the collection
        ReDim Preserve r_col.Item(i)
        ' ReDim Preserve to upper bound i keeps items 0..i-1 and opens slot i. Without it this
        ' assignment would be out of range.
        r_col.Item(i) = r_item
        '------------------------------------------------------------------------------------------
        r_item = InitializeMyCommandItem()
        '------------------------------
        i = i + 1
        j = j + 1
        '------------------------------
        r_item.Index = i
        r_item.DisplayName = "Site name"
        'WARNING: any non null dependent policy character should be set as dependent policy for ALL dependent items otherwise this behaviour is undefined.
        r_item.DependencyPolicies = "site:^1~2"
        r_item.InputControlType = InputControlTypeEnum.TextBox
        r_item.AutoQuote = True
        'It isn't required by repadmin but its presence associated to the combobox above improves overall safety
        r_item.IsRequired = True
        r_item.ConcatenateTextValueToPrevText = True
        'set item background color
        r_item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        '------------------------------
        'set the syntax position
        r_item.SyntaxPosition = j
        '------------------------------
        'add the item to the collection
        ReDim Preserve r_col.Item(i)
        r_col.Item(i) = r_item
        '------------------------------------------------------------------------------------------
        r_item = InitializeMyCommandItem()
        '------------------------------
        i = i + 1
        j = j + 1
        '------------------------------
        r_item.Index = i
        r_item.DisplayName = "NC"
        'WARNING: any non null dependent policy character should be set as dependent policy for ALL dependent items otherwise this behaviour is undefined.
        r_item.DependencyPolicies = "nc:^1~2,pnc:^1~2,mnc:^1~2"
        r_item.InputControlType = InputControlTypeEnum.TextBox
        r_item.AutoQuote = True
        'It isn't required by repadmin but its presence associated to the combobox above improves overall safety
        r_item.IsRequired = True
        r_item.ConcatenateTextValueToPrevText = True
        'set item background color
        r_item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        '------------------------------
        'set the syntax position
        r_item.SyntaxPosition = j
        '------------------------------
        'add the item to the collection
        ReDim Preserve r_col.Item(i)
        r_col.Item(i) = r_item
        '------------------------------------------------------------------------------------------
        r_item = InitializeMyCommandItem()
        '------------------------------
        i = i + 1
        j = j + 1
        '------------------------------
        r_item.Index = i
        r_item.DisplayName = "FSMO DN/RDN"
        'WARNING: any non null dependent policy character should be set as dependent policy for ALL dependent items otherwise this behaviour is undefined.
        r_item.DependencyPolicies = "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2"
        r_item.InputControlType = InputControlTypeEnum.TextBox
        r_item.AutoQuote = True
        r_item.ConcatenateTextValueToPrevText = True
        'set item background color
        r_item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        '------------------------------
        'set the syntax position
        r_item.SyntaxPosition = j
        '------------------------------
        'add the item to the collection
        ReDim Preserve r_col.Item(i)
        r_col.Item(i) = r_item
        '------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------

        r_item = InitializeMyCommandItem()
        '------------------------------
        i = i + 1
        j = j + 1
        '------------------------------
        r_item.Index = i
        r_item.DisplayName = "Home server DNS name"
        r_item.Switch = "/homeserver:"
        '------------------------------
        r_item.InputControlType = InputControlTypeEnum.TextBox
        '------------------------------
        r_item.ConcatenateTextValueToPrevText = True
        'set item background color
        r_item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        '------------------------------
        'set the syntax position
        r_item.SyntaxPosition = j
        '------------------------------
        'add the item to the collection
        ReDim Preserve r_col.Item(i)
        r_col.Item(i) = r_item
        '------------------------------------------------------------------------------------------
        r_item = InitializeMyCommandItem()
        '------------------------------
        i = i + 1
        j = j + 1
        '------------------------------
        r_item.Index = i
        r_item.DisplayName = "Domain\User"
        r_item.Switch = "/u:"
        r_item.AutoQuote = True
        ' The user item uses group 5, the password item 6 and the retry item 74, with the same
        ' numbers in the querysites and notifyopt builders. Keep them in step.
        r_item.SharedValuesGroupIndex = 5
        r_item.ConcatenateTextValueToPrevText = True
        r_item.InputControlType = InputControlTypeEnum.TextBox
        r_item.BrowseDialogType = BrowseDialogTypeStruct.Users
        'set item background color
        r_item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        '------------------------------
        'set the syntax position
        r_item.SyntaxPosition = j
        '------------------------------
        'add the item to the collection
        ReDim Preserve r_col.Item(i)
        r_col.Item(i) = r_item
        '------------------------------------------------------------------------------------------
        r_item = InitializeMyCommandItem()
        '------------------------------
        i = i + 1
        j = j + 1
        '------------------------------
        r_item.Index = i
        r_item.DisplayName = "User's password"
        r_item.Switch = "/pw:"
        'WARNING: any non null dependent policy character should be set as dependent policy for ALL dependent items otherwise this behaviour is undefined.
        r_item.DependencyPolicies = "/u:^1~2"
        r_item.SharedValuesGroupIndex = 6
        r_item.IsRequired = True
        r_item.ConcatenateTextValueToPrevText = True
        r_item.InputControlType = InputControlTypeEnum.TextBox
        r_item.IsPassword = True
        'set item background color
        r_item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        '------------------------------
        'set the syntax position
        r_item.SyntaxPosition = j
        '------------------------------
        'add the item to the collection
        ReDim Preserve r_col.Item(i)
        r_col.Item(i) = r_item
        '------------------------------------------------------------------------------------------
        r_item = InitializeMyCommandItem()
        '------------------------------
        i = i + 1
        j = j + 1
        '------------------------------
        r_item.Index = i
        r_item.DisplayName = "Retry failed DC binding"
        r_item.Switch = "/retry"
        r_item.InputControlType = InputControlTypeEnum.CheckBox
        'shared values group 74 = (other) Repadmin check box group
        r_item.SharedValuesGroupIndex = 74
        r_item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        '------------------------------
        'set the syntax position
        r_item.SyntaxPosition = j
        '------------------------------
        'add the item to the collection
        ReDim Preserve r_col.Item(i)
        r_col.Item(i) = r_item
        '------------------------------------------------------------------------------------------

        r_item = Nothing
        '------------------------------
        i = i + 1
        j = j + 1
        '------------------------------
        r_item.Index = i
        r_item.DisplayName = "Help"
        r_item.Switch = "/help:queue"
        r_item.ExecuteOnDBLClick = True
        r_item.PermanentBgColor = globalHelpItemBackgroundColoR_
        ' The help item takes globalNextSyntaxPosition_, one below the first field, so it sits ahead
        ' of every other argument. j still moves on and is not used here.
        r_item.IsHelpItem = True
        'unique case!
        r_item.SyntaxPosition = globalNextSyntaxPosition_
        '------------------------------
        'add the item to the collection
        ReDim Preserve r_col.Item(i)
        r_col.Item(i) = r_item
        '------------------------------------------------------------------------------------------
        r_col.Count = i + 1
        Return r_col

    End Function

End Module
