''' <summary>
''' Builds the option list for the Value command. It holds twelve input items, followed by one Help
''' item: a DSA-list combo box, text boxes for names and DNs, two check boxes and credential fields.
''' Items are appended one at a time, and ReDim Preserve grows the array so its length always equals
''' idx + 1. Their syntax positions count on from globalNextSyntaxPosition_, read once at entry.
''' Dependent text items name DSA_List combo values or the /u: switch inside their
''' DependencyPolicies strings.
''' </summary>
Module RepAdmin_Show_Value
    Public Function InitializeRepAdminShowValueData() As MyCommandItemCollection
        Dim r As New MyCommandItemCollection
        ' False here, where the parent Show list sets True; of the two collections only this one
        ' is marked IsEndOfBranch.
        r.ExtractDataOfSelectedItemOnly = False
        r.IsEndOfBranch = True
        r.CurrentlySelectedItemIndex = -1

        Dim nItem As New MyCommandItem
        Dim nHelpItem As MyCommandItem
        ' Both counters are raised before use. The first item gets Index 0 and SyntaxPosition
        ' globalNextSyntaxPosition_ + 1, and each later item gets one more.
        Dim idx As Integer = -1
        ' Copied into a local Integer, so later changes to globalNextSyntaxPosition_ do not shift
        ' these items; only the Help item reads the global again.
        Dim i As Integer = globalNextSyntaxPosition_

        nItem = InitializeMyCommandItem()
        idx += 1 : i += 1
        nItem.Index = idx : nItem.DisplayName = "DSA_List"
        nItem.InputControlType = InputControlTypeEnum.ComboBox : nItem.AutoQuote = True
        ' Called once with (True, True) before any entry is added, its result unused; each entry
        ' below takes its value from a further (False, False) call made in line order, so moving a
        ' line changes the value that entry receives.
        IncrementComboIndex(True, True)
        ' Display text first, then the value; every value except * ends in a colon, and three text
        ' items below are tied to those colon values.
        SetComboBoxData(nItem.ComboBoxItems, "All DSAs in the enterprise/forest/configuration set", "*", IncrementComboIndex(False, False))
        SetComboBoxData(nItem.ComboBoxItems, "All DSAs in site", "site:", IncrementComboIndex(False, False))
        SetComboBoxData(nItem.ComboBoxItems, "All GCs in the enterprise", "gc:", IncrementComboIndex(False, False))
        SetComboBoxData(nItem.ComboBoxItems, "All DSAs hosting NC", "nc:", IncrementComboIndex(False, False))
        SetComboBoxData(nItem.ComboBoxItems, "All DSAs hosting a partial copy of NC", "pnc:", IncrementComboIndex(False, False))
        SetComboBoxData(nItem.ComboBoxItems, "All DSAs hosting a master copy of NC", "mnc:", IncrementComboIndex(False, False))
        SetComboBoxData(nItem.ComboBoxItems, "FSMO PDC", "fsmo_pdc:", IncrementComboIndex(False, False))
        SetComboBoxData(nItem.ComboBoxItems, "FSMO DNM", "fsmo_dnm:", IncrementComboIndex(False, False))
        SetComboBoxData(nItem.ComboBoxItems, "FSMO Schema", "fsmo_schema:", IncrementComboIndex(False, False))
        SetComboBoxData(nItem.ComboBoxItems, "FSMO RID", "fsmo_rid:", IncrementComboIndex(False, False))
        SetComboBoxData(nItem.ComboBoxItems, "FSMO IM", "fsmo_im:", IncrementComboIndex(False, False))
        SetComboBoxData(nItem.ComboBoxItems, "FSMO ISTG", "fsmo_istg:", IncrementComboIndex(False, False))

        ' DSA_List alone forces its text colour to the switch colour; its group 1 background is
        ' shared with the three items after it and with Home server.
        nItem.ForceTextValueColorToSwitchColor = True : nItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nItem.SyntaxPosition = i
        ' ReDim Preserve grows the array to idx + 1 slots and keeps the items already stored, so
        ' the array length stays equal to the item count; without Preserve those earlier items
        ' would be cleared.
        ReDim Preserve r.Item(idx)
        r.Item(idx) = nItem

        nItem = InitializeMyCommandItem()
        idx += 1 : i += 1
        ' Each policy entry begins with a DSA_List value spelled exactly as above, followed by
        ' ^1~2; this item names only site:.
        nItem.Index = idx : nItem.DisplayName = "Site name" : nItem.DependencyPolicies = "site:^1~2"
        nItem.InputControlType = InputControlTypeEnum.TextBox : nItem.AutoQuote = True : nItem.IsRequired = True
        ' Set on the three items tied to colon-ending DSA_List values and on the items whose own
        ' switch ends in a colon (/homeserver:, /u:, /pw:).
        nItem.ConcatenateTextValueToPrevText = True
        nItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nItem.SyntaxPosition = i
        ReDim Preserve r.Item(idx)
        r.Item(idx) = nItem

        nItem = InitializeMyCommandItem()
        idx += 1 : i += 1
        nItem.Index = idx : nItem.DisplayName = "NC" : nItem.DependencyPolicies = "nc:^1~2,pnc:^1~2,mnc:^1~2"
        nItem.InputControlType = InputControlTypeEnum.TextBox : nItem.AutoQuote = True : nItem.IsRequired = True
        nItem.ConcatenateTextValueToPrevText = True
        nItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nItem.SyntaxPosition = i
        ReDim Preserve r.Item(idx)
        r.Item(idx) = nItem

        nItem = InitializeMyCommandItem()
        idx += 1 : i += 1
        ' Names fsmo_pdc:, fsmo_rid:, fsmo_im: and fsmo_istg:; unlike Site name and NC, this item
        ' is not marked IsRequired.
        nItem.Index = idx : nItem.DisplayName = "FSMO DN/RDN" : nItem.DependencyPolicies = "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2"
        nItem.InputControlType = InputControlTypeEnum.TextBox : nItem.AutoQuote = True
        nItem.ConcatenateTextValueToPrevText = True
        nItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nItem.SyntaxPosition = i
        ReDim Preserve r.Item(idx)
        r.Item(idx) = nItem

        nItem = InitializeMyCommandItem()
        idx += 1 : i += 1
        ' Object DN has no switch and is required; it starts the group 4 background shared by the
        ' next three items.
        nItem.Index = idx : nItem.DisplayName = "Object DN"
        nItem.AutoQuote = True
        nItem.IsRequired = True
        nItem.InputControlType = InputControlTypeEnum.TextBox
        nItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        nItem.SyntaxPosition = i
        ReDim Preserve r.Item(idx)
        r.Item(idx) = nItem


        nItem = InitializeMyCommandItem()
        idx += 1 : i += 1
        nItem.Index = idx : nItem.DisplayName = "Attribute Name"
        nItem.InputControlType = InputControlTypeEnum.TextBox
        nItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        nItem.SyntaxPosition = i
        ReDim Preserve r.Item(idx)
        r.Item(idx) = nItem

        nItem = InitializeMyCommandItem()
        idx += 1 : i += 1
        nItem.Index = idx : nItem.DisplayName = "Value DN"
        nItem.AutoQuote = True
        nItem.InputControlType = InputControlTypeEnum.TextBox
        nItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        nItem.SyntaxPosition = i
        ReDim Preserve r.Item(idx)
        r.Item(idx) = nItem

        nItem = InitializeMyCommandItem()
        idx += 1 : i += 1
        nItem.Index = idx : nItem.DisplayName = "No cache" : nItem.Switch = "/nocache"
        nItem.InputControlType = InputControlTypeEnum.CheckBox
        nItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        nItem.SyntaxPosition = i
        ReDim Preserve r.Item(idx)
        r.Item(idx) = nItem

        nItem = InitializeMyCommandItem()
        idx += 1 : i += 1
        nItem.Index = idx : nItem.DisplayName = "Home server DNS name" : nItem.Switch = "/homeserver:"
        nItem.InputControlType = InputControlTypeEnum.TextBox
        nItem.ConcatenateTextValueToPrevText = True
        nItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nItem.SyntaxPosition = i
        ReDim Preserve r.Item(idx)
        r.Item(idx) = nItem

        nItem = InitializeMyCommandItem()
        idx += 1 : i += 1
        nItem.Index = idx : nItem.DisplayName = "Domain\User" : nItem.Switch = "/u:"
        nItem.AutoQuote = True
        ' SharedValuesGroupIndex is set only on the two credential items and Retry, with 5, 6 and
        ' 74.
        nItem.SharedValuesGroupIndex = 5
        nItem.ConcatenateTextValueToPrevText = True
        nItem.InputControlType = InputControlTypeEnum.TextBox : nItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        nItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        nItem.SyntaxPosition = i
        ReDim Preserve r.Item(idx)
        r.Item(idx) = nItem


        nItem = InitializeMyCommandItem()
        idx += 1 : i += 1
        ' Its policy entry begins with the Domain\User switch /u:, in the same form as the
        ' DSA_List-based policies.
        nItem.Index = idx : nItem.DisplayName = "User's password" : nItem.DependencyPolicies = "/u:^1~2"
        nItem.Switch = "/pw:" : nItem.SharedValuesGroupIndex = 6
        nItem.IsRequired = True
        nItem.ConcatenateTextValueToPrevText = True
        nItem.InputControlType = InputControlTypeEnum.TextBox : nItem.IsPassword = True
        nItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        nItem.SyntaxPosition = i
        ReDim Preserve r.Item(idx)
        r.Item(idx) = nItem

        nItem = InitializeMyCommandItem()
        idx += 1 : i += 1
        nItem.Index = idx : nItem.DisplayName = "Retry failed DC binding" : nItem.Switch = "/retry"
        nItem.InputControlType = InputControlTypeEnum.CheckBox : nItem.SharedValuesGroupIndex = 74
        nItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        nItem.SyntaxPosition = i
        ReDim Preserve r.Item(idx)
        r.Item(idx) = nItem

        ' Built with New instead of InitializeMyCommandItem, so it gets none of what that function
        ' sets; idx and i are still raised, keeping Index equal to its slot.
        nHelpItem = New MyCommandItem : idx += 1 : i += 1
        nHelpItem.Index = idx : nHelpItem.DisplayName = "Help" : nHelpItem.Switch = "/help:showvalue"
        nHelpItem.ExecuteOnDBLClick = True
        nHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_ : nHelpItem.IsHelpItem = True
        ' Takes globalNextSyntaxPosition_ itself, one below DSA_List: with the global at 3, the
        ' twelve items hold 4 to 15, i reaches 16 unused, and Help holds 3.
        nHelpItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve r.Item(idx)
        r.Item(idx) = nHelpItem

        ' Thirteen items, Index 0 to 12, so Count is 13 and equals the array length.
        r.Count = idx + 1

        Return r
    End Function
End Module
