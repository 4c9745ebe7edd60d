Option Strict Off
Option Explicit On
'WARNING: Unlike each NC topology, the configuration topology of each server in an enterprise is identical.
'Hence, to each DC, the replication partner set is the same
Module RepAdmin_NotifyOpt

    ''' <summary>
    ''' Builds the notifyopt field list. It starts with the same DSA selector and dependent boxes as
    ''' the queue builder. Then come the naming context, the two notification delays, home server,
    ''' credentials, retry and help.
    ''' </summary>
    Public Function InitializeRepAdminNotifyOptData() As MyCommandItemCollection
        Dim r_col As MyCommandItemCollection
        Dim r_item As MyCommandItem

        r_col = New MyCommandItemCollection
        r_col.ExtractDataOfSelectedItemOnly = False
        r_col.IsEndOfBranch = True
        ' -1 is below every valid item index, so the collection starts with no item selected.
        r_col.CurrentlySelectedItemIndex = -1

        r_item = New MyCommandItem

        Dim i As Integer = -1
        ' Item k gets SyntaxPosition globalNextSyntaxPosition_ + k + 1. Naming context is item 4, so
        ' it gets globalNextSyntaxPosition_ + 5, after the four DSA fields. Reordering the blocks
        ' changes where each argument lands.
        Dim j As Integer = globalNextSyntaxPosition_
        '------notifyopt   {  [<srcdsa>|*|with: [pdc] [, [rid|im|istg] | nc:<domain>)  [/to:<destdsa>]
        '                    |
        '                   <DsName> /sync:<NamingContext>[:<DsaGuid>] [/force] [/e] [/p] } ]

        '------------------------------
        'DSA object:
        '------------------------------
        'At this very first point, everyting is valid... while they dont' specify if there's a need for a sync item or not.
        'This implies almost everything is allowed at this very first point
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
        ' call, so inserting one moves every entry after it. The value strings are what the boxes
        ' below name in their DependencyPolicies.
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
        r_item = InitializeMyCommandItem()
        '------------------------------
        i = i + 1
        j = j + 1
        '------------------------------
        r_item.Index = i
        ' This field is required and has no switch, so its place among the arguments comes only
        ' from its SyntaxPosition: after the DSA fields and before "/first:" and "/subs:".
        r_item.DisplayName = "Naming context"
        r_item.AutoQuote = True
        r_item.IsRequired = True
        r_item.InputControlType = InputControlTypeEnum.TextBox
        'set item background color
        r_item.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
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
        r_item.DisplayName = "First Partner Notification"
        ' IsRequired is not set on either delay box here, unlike Naming context, so each keeps
        ' what InitializeMyCommandItem gives it.
        r_item.Switch = "/first:"
        r_item.ConcatenateTextValueToPrevText = True
        r_item.InputControlType = InputControlTypeEnum.TextBox
        'set item background color
        r_item.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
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
        r_item.DisplayName = "Subsequent Partner Notification"
        ' This box sits right after the "/first:" box. Swapping the two blocks swaps their syntax
        ' positions too.
        r_item.Switch = "/subs:"
        r_item.ConcatenateTextValueToPrevText = True
        r_item.InputControlType = InputControlTypeEnum.TextBox
        'set item background color
        r_item.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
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
        ' numbers in the querysites and queue builders. Keep them in step.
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
        r_item.Switch = "/help:notifyopt"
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
