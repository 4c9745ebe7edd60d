' Builds the entry list for the repadmin /viewlist command form. A leading combo box picks the DSA
' list form: all DSAs, a site, global catalogs, NC hosts or an FSMO role. The next three text
' entries each use DependencyPolicies to name the combo values they go with, and each joins its
' text onto the previous text. These are followed by an object list, the home server, credential
' and retry entries, and the help entry. Entries are appended one at a time with ReDim Preserve,
' with i as array slot and Index and ii as SyntaxPosition counted up from
' Declarations.globalNextSyntaxPosition_.
Option Explicit On
Option Strict On


Module RepAdmin_ViewList

    Public Function InitializeRepAdminViewListData() As alnerel.MyCommandItemCollection
        InitializeRepAdminViewListData.ExtractDataOfSelectedItemOnly = False
        InitializeRepAdminViewListData.IsEndOfBranch = True

        ' -1 is not a valid slot in Item, so the form opens with nothing selected.
        InitializeRepAdminViewListData.CurrentlySelectedItemIndex = -1
        Dim c As alnerel.MyCommandItem
        c = Nothing

        Dim i As Integer
        ' i begins below the first slot, so each entry's increment gives DSA_List 0, Site name 1
        ' and so on, keeping Index equal to array position.
        i = -1

        Dim ii As Integer
        ' With a base of 50, DSA_List gets SyntaxPosition 51 and the retry entry gets 59.
        ii = Declarations.globalNextSyntaxPosition_

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "DSA_List"
        ' DSA_List has no switch, so its chosen combo value, such as * or site:, is the text that
        ' the entries below extend.
        c.InputControlType = InputControlTypeEnum.TextAndComboBox                      'ComboBox
        c.AutoQuote = True
        ' IncrementComboIndex is called once with True, True before any SetComboBoxData call. Each
        ' combo entry then takes its index argument from a separate IncrementComboIndex(False,
        ' False) call, made in listing order.
        Declarations.IncrementComboIndex(True, True)
        ' The second string of each pair, such as site: or nc:, is the text that the
        ' DependencyPolicies of the entries below refer to. A change to one must be matched in the
        ' other.
        Declarations.SetComboBoxData(c.ComboBoxItems, "All DSAs in the enterprise/forest/configuration set", "*", Declarations.IncrementComboIndex(False, False))
        Declarations.SetComboBoxData(c.ComboBoxItems, "All DSAs in site", "site:", Declarations.IncrementComboIndex(False, False))
        Declarations.SetComboBoxData(c.ComboBoxItems, "All GCs in the enterprise", "gc:", Declarations.IncrementComboIndex(False, False))
        Declarations.SetComboBoxData(c.ComboBoxItems, "All DSAs hosting NC", "nc:", Declarations.IncrementComboIndex(False, False))
        Declarations.SetComboBoxData(c.ComboBoxItems, "All DSAs hosting a partial copy of NC", "pnc:", Declarations.IncrementComboIndex(False, False))
        Declarations.SetComboBoxData(c.ComboBoxItems, "All DSAs hosting a master copy of NC", "mnc:", Declarations.IncrementComboIndex(False, False))
        Declarations.SetComboBoxData(c.ComboBoxItems, "FSMO PDC", "fsmo_pdc:", Declarations.IncrementComboIndex(False, False))
        Declarations.SetComboBoxData(c.ComboBoxItems, "FSMO DNM", "fsmo_dnm:", Declarations.IncrementComboIndex(False, False))
        Declarations.SetComboBoxData(c.ComboBoxItems, "FSMO Schema", "fsmo_schema:", Declarations.IncrementComboIndex(False, False))
        Declarations.SetComboBoxData(c.ComboBoxItems, "FSMO RID", "fsmo_rid:", Declarations.IncrementComboIndex(False, False))
        Declarations.SetComboBoxData(c.ComboBoxItems, "FSMO IM", "fsmo_im:", Declarations.IncrementComboIndex(False, False))
        Declarations.SetComboBoxData(c.ComboBoxItems, "FSMO ISTG", "fsmo_istg:", Declarations.IncrementComboIndex(False, False))

        c.ForceTextValueColorToSwitchColor = True
        c.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminViewListData.Item(i)
        InitializeRepAdminViewListData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "Site name"
        ' This entry names the site: combo value. It is required, and its text is joined onto that
        ' value.
        c.DependencyPolicies = "site:^1~2"
        c.InputControlType = InputControlTypeEnum.TextBox                      'default
        c.AutoQuote = True
        c.IsRequired = True
        c.ConcatenateTextValueToPrevText = True
        c.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminViewListData.Item(i)
        InitializeRepAdminViewListData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "NC"
        ' One entry serves three combo values, listed comma-separated, because nc:, pnc: and mnc:
        ' all take a naming context after the prefix.
        c.DependencyPolicies = "nc:^1~2,pnc:^1~2,mnc:^1~2"
        c.InputControlType = InputControlTypeEnum.TextBox                      'default
        c.AutoQuote = True
        c.IsRequired = True
        c.ConcatenateTextValueToPrevText = True
        c.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminViewListData.Item(i)
        InitializeRepAdminViewListData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "FSMO DN/RDN"
        ' Unlike Site name and NC, this entry is not marked required.
        c.DependencyPolicies = "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2"
        c.InputControlType = InputControlTypeEnum.TextBox                      'default
        c.AutoQuote = True
        c.ConcatenateTextValueToPrevText = True
        c.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminViewListData.Item(i)
        InitializeRepAdminViewListData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        ' Obj list has neither a switch nor ConcatenateTextValueToPrevText, unlike the three
        ' entries above it, and it uses colour group 4 instead of group 1.
        c.DisplayName = "Obj list"
        c.AutoQuote = True
        c.InputControlType = InputControlTypeEnum.TextBox                      'default
        c.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminViewListData.Item(i)
        InitializeRepAdminViewListData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "Home server DNS name"
        ' The entries from here to retry match the syncall form's entries, including their shared
        ' value groups 5, 6 and 74, so keep the two forms in step when editing either.
        c.Switch = "/homeserver:"
        c.InputControlType = InputControlTypeEnum.TextAndCheckBox                      'browse without quotes
        c.ConcatenateTextValueToPrevText = True
        c.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminViewListData.Item(i)
        InitializeRepAdminViewListData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "Domain\User"
        c.Switch = "/u:"
        c.AutoQuote = True
        c.SharedValuesGroupIndex = 5            'to allow the value of a shared values group to appear under multiple items (assigned different command-line switches)
        c.ConcatenateTextValueToPrevText = True
        c.InputControlType = InputControlTypeEnum.TextBox                      'default
        c.BrowseDialogType = Declarations.BrowseDialogTypeStruct.Users
        c.PermanentBgColor = Declarations.globalItemGroup_3_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminViewListData.Item(i)
        InitializeRepAdminViewListData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "User's password"
        ' The policy names the /u: switch of the entry just above, so both spellings must stay the
        ' same.
        c.DependencyPolicies = "/u:^1~2"
        c.Switch = "/pw:"
        c.SharedValuesGroupIndex = 6            'to allow the value of a shared values group to appear under multiple items (assigned different command-line switches)
        c.IsRequired = True
        c.ConcatenateTextValueToPrevText = True
        c.InputControlType = InputControlTypeEnum.TextBox                      'default
        c.IsPassword = True
        c.PermanentBgColor = Declarations.globalItemGroup_3_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminViewListData.Item(i)
        InitializeRepAdminViewListData.Item(i) = c

        c = Functions.InitializeMyCommandItem()
        i += 1
        ii += 1
        c.Index = i
        c.DisplayName = "Retry failed DC binding"
        c.Switch = "/retry"
        c.InputControlType = InputControlTypeEnum.CheckBox                      'checkbox
        c.SharedValuesGroupIndex = 74            'to allow the value of a shared values group to appear under multiple items (assigned different command-line switches)
        c.PermanentBgColor = Declarations.globalItemGroup_3_BackgroundColoR_
        c.SyntaxPosition = ii
        ReDim Preserve InitializeRepAdminViewListData.Item(i)
        InitializeRepAdminViewListData.Item(i) = c

        Dim defItem As alnerel.MyCommandItem
        defItem = Nothing
        i += 1
        ii += 1
        defItem.Index = i
        defItem.DisplayName = "Help"
        ' /help:viewlist selects this command's help. The entry starts from Nothing, so unset
        ' fields keep type defaults. Its SyntaxPosition is the base itself, one below DSA_List's.
        defItem.Switch = "/help:viewlist"
        defItem.ExecuteOnDBLClick = True
        defItem.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        defItem.IsHelpItem = True
        defItem.SyntaxPosition = Declarations.globalNextSyntaxPosition_
        ReDim Preserve InitializeRepAdminViewListData.Item(i)
        InitializeRepAdminViewListData.Item(i) = defItem

        ' i is 9 on the help entry, so Count is 10: nine form entries plus help.
        InitializeRepAdminViewListData.Count = i + 1
    End Function
End Module
