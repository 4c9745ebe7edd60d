''' <summary>
''' Builds the ordered list of command items for the command whose Help item uses the /help:options
''' switch: twelve input items followed by one Help item, appended to the returned
''' MyCommandItemCollection. m_CtrList supplies each item's array index from 0 and SyntaxPos its
''' syntax position counting up from globalNextSyntaxPosition_, so block order is both display and
''' syntax order. The first combo box lists target selectors, and the next three text items carry
''' DependencyPolicies that name values from that combo box. Four combo items then toggle option
''' flags as +/- pairs, and the user, password and retry items repeat those of the modify module.
''' Count is set last from the final index.
''' </summary>
Module Initialize_RepAdmin_Options_Data
    Public Function InitializeRepAdminOptionsData() As MyCommandItemCollection
        Dim SyntaxPos As Integer
        Dim m_CtrList As Integer

        Dim MyItem As MyCommandItem

        ' The collection settings are written before any item; CurrentlySelectedItemIndex of -1
        ' lies below the first item index 0.
        InitializeRepAdminOptionsData.ExtractDataOfSelectedItemOnly = False
        InitializeRepAdminOptionsData.IsEndOfBranch = True
        InitializeRepAdminOptionsData.CurrentlySelectedItemIndex = -1

        ' m_CtrList is the Item index and SyntaxPos the syntax position of the block being built;
        ' each block increments both first, so the first item gets index 0 and position
        ' globalNextSyntaxPosition_ + 1.
        m_CtrList = -1
        SyntaxPos = _
        globalNextSyntaxPosition_
        ' Each block keeps one order: fresh item, advance both counters, fill fields, ReDim
        ' Preserve Item to m_CtrList, store there. Dropping Preserve would erase earlier items,
        ' and storing before the ReDim would index past the array's end.
        MyItem = InitializeMyCommandItem()
        m_CtrList += 1
        SyntaxPos += 1
        MyItem.Index = m_CtrList
        MyItem.DisplayName = "DC/DSA_List"
        MyItem.InputControlType = InputControlTypeEnum.ComboBox
        MyItem.AutoQuote = True
        ' IncrementComboIndex(True, True) runs once before the entries, and each SetComboBoxData
        ' takes IncrementComboIndex(False, False) as its last argument, so the twelve entries are
        ' numbered in the order written. Every value except "*" ends in a colon, and those colon
        ' values are what the following items' DependencyPolicies name.
        IncrementComboIndex(True, True)
        SetComboBoxData(MyItem.ComboBoxItems, "All DSAs in the enterprise/forest/configuration set", "*", _
        IncrementComboIndex(False, False))
        SetComboBoxData(MyItem.ComboBoxItems, "All DSAs in site", "site:", _
        IncrementComboIndex(False, False))
        SetComboBoxData(MyItem.ComboBoxItems, "All GCs in the enterprise", "gc:", _
        IncrementComboIndex(False, False))
        SetComboBoxData(MyItem.ComboBoxItems, "All DSAs hosting NC", "nc:", _
        IncrementComboIndex(False, False))
        SetComboBoxData(MyItem.ComboBoxItems, "All DSAs hosting a partial copy of NC", "pnc:", _
        IncrementComboIndex(False, False))
        SetComboBoxData(MyItem.ComboBoxItems, "All DSAs hosting a master copy of NC", "mnc:", _
        IncrementComboIndex(False, False))
        SetComboBoxData(MyItem.ComboBoxItems, "FSMO PDC", "fsmo_pdc:", _
        IncrementComboIndex(False, False))
        SetComboBoxData(MyItem.ComboBoxItems, "FSMO DNM", "fsmo_dnm:", _
        IncrementComboIndex(False, False))
        SetComboBoxData(MyItem.ComboBoxItems, "FSMO Schema", "fsmo_schema:", _
        IncrementComboIndex(False, False))
        SetComboBoxData(MyItem.ComboBoxItems, "FSMO RID", "fsmo_rid:", _
        IncrementComboIndex(False, False))
        SetComboBoxData(MyItem.ComboBoxItems, "FSMO IM", "fsmo_im:", _
        IncrementComboIndex(False, False))
        SetComboBoxData(MyItem.ComboBoxItems, "FSMO ISTG", "fsmo_istg:", _
        IncrementComboIndex(False, False))
        MyItem.ForceTextValueColorToSwitchColor = True
        MyItem.PermanentBgColor = _
        globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = SyntaxPos
        ReDim Preserve InitializeRepAdminOptionsData.Item( _
            m_CtrList)
        InitializeRepAdminOptionsData.Item(m_CtrList) = _
        MyItem
        MyItem = InitializeMyCommandItem()
        m_CtrList += 1
        SyntaxPos += 1
        MyItem.Index = m_CtrList
        MyItem.DisplayName = "Site name"
        ' The dependency names the site: value of the DC/DSA_List combo above, so this required
        ' name is tied to that selector; ConcatenateTextValueToPrevText is set as for the other
        ' colon-value items.
        MyItem.DependencyPolicies = "site:^1~2"
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.AutoQuote = True
        MyItem.IsRequired = True
        MyItem.ConcatenateTextValueToPrevText = True
        MyItem.PermanentBgColor = _
        globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = SyntaxPos
        ReDim Preserve InitializeRepAdminOptionsData.Item( _
            m_CtrList)
        InitializeRepAdminOptionsData.Item(m_CtrList) = _
        MyItem
        MyItem = InitializeMyCommandItem()
        m_CtrList += 1
        SyntaxPos += 1
        MyItem.Index = m_CtrList
        MyItem.DisplayName = "NC"
        ' A comma-separated list naming three combo values, nc:, pnc: and mnc:, so one NC text
        ' item serves all three "hosting NC" selectors.
        MyItem.DependencyPolicies = "nc:^1~2,pnc:^1~2,mnc:^1~2"
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.AutoQuote = True
        MyItem.IsRequired = True
        MyItem.ConcatenateTextValueToPrevText = True
        MyItem.PermanentBgColor = _
        globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = SyntaxPos
        ReDim Preserve InitializeRepAdminOptionsData.Item( _
            m_CtrList)
        InitializeRepAdminOptionsData.Item(m_CtrList) = _
        MyItem
        MyItem = InitializeMyCommandItem()
        m_CtrList += 1
        SyntaxPos += 1
        MyItem.Index = m_CtrList
        MyItem.DisplayName = "FSMO DN/RDN"
        ' The list names four of the six FSMO values (fsmo_pdc, fsmo_rid, fsmo_im, fsmo_istg);
        ' fsmo_dnm and fsmo_schema are not listed. Unlike Site name and NC this item does not set
        ' IsRequired.
        MyItem.DependencyPolicies = "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2"
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.AutoQuote = True
        MyItem.ConcatenateTextValueToPrevText = True
        MyItem.PermanentBgColor = _
        globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = SyntaxPos
        ReDim Preserve InitializeRepAdminOptionsData.Item( _
            m_CtrList)
        InitializeRepAdminOptionsData.Item(m_CtrList) = _
        MyItem
        MyItem = InitializeMyCommandItem()
        m_CtrList += 1
        SyntaxPos += 1
        MyItem.Index = m_CtrList
        MyItem.DisplayName = "Global catalog server"
        MyItem.InputControlType = InputControlTypeEnum.ComboBox
        MyItem.AutoQuote = True
        ' A two-entry combo of opposite values: +IS_GC is listed first as promote, -IS_GC second
        ' as demote, numbered in that order by the IncrementComboIndex calls.
        IncrementComboIndex(True, True)
        SetComboBoxData(MyItem.ComboBoxItems, "Promote to global catalog server", "+IS_GC", _
        IncrementComboIndex(False, False))
        SetComboBoxData(MyItem.ComboBoxItems, "Demote from global catalog server", "-IS_GC", _
        IncrementComboIndex(False, False))
        MyItem.ForceTextValueColorToSwitchColor = True
        MyItem.PermanentBgColor = _
        globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = SyntaxPos
        ReDim Preserve InitializeRepAdminOptionsData.Item( _
            m_CtrList)
        InitializeRepAdminOptionsData.Item(m_CtrList) = _
        MyItem
        MyItem = InitializeMyCommandItem()
        m_CtrList += 1
        SyntaxPos += 1
        MyItem.Index = m_CtrList
        MyItem.DisplayName = "Inbound replication"
        MyItem.InputControlType = InputControlTypeEnum.ComboBox
        MyItem.AutoQuote = True
        IncrementComboIndex(True, True)
        ' The option names a DISABLE flag, so the + value is labelled Disable and the - value
        ' Enable; the outbound and connection-translation combos below use the same mapping.
        SetComboBoxData(MyItem.ComboBoxItems, "Disable", "+DISABLE_INBOUND_REPL", _
        IncrementComboIndex(False, False))
        SetComboBoxData(MyItem.ComboBoxItems, "Enable", "-DISABLE_INBOUND_REPL", _
        IncrementComboIndex(False, False))
        MyItem.ForceTextValueColorToSwitchColor = True
        MyItem.PermanentBgColor = _
        globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = SyntaxPos
        ReDim Preserve InitializeRepAdminOptionsData.Item( _
            m_CtrList)
        InitializeRepAdminOptionsData.Item(m_CtrList) = _
        MyItem
        MyItem = InitializeMyCommandItem()
        m_CtrList += 1
        SyntaxPos += 1
        MyItem.Index = m_CtrList
        MyItem.DisplayName = "Outbound replication"
        MyItem.InputControlType = InputControlTypeEnum.ComboBox
        MyItem.AutoQuote = True
        IncrementComboIndex(True, True)
        SetComboBoxData(MyItem.ComboBoxItems, "Disable", "+DISABLE_OUTBOUND_REPL", _
        IncrementComboIndex(False, False))
        SetComboBoxData(MyItem.ComboBoxItems, "Enable", "-DISABLE_OUTBOUND_REPL", _
        IncrementComboIndex(False, False))
        MyItem.ForceTextValueColorToSwitchColor = True
        MyItem.PermanentBgColor = _
        globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = SyntaxPos
        ReDim Preserve InitializeRepAdminOptionsData.Item( _
            m_CtrList)
        InitializeRepAdminOptionsData.Item(m_CtrList) = _
        MyItem
        MyItem = InitializeMyCommandItem()
        m_CtrList += 1
        SyntaxPos += 1
        MyItem.Index = m_CtrList
        MyItem.DisplayName = "translate connection objects into replication links"
        MyItem.InputControlType = InputControlTypeEnum.ComboBox
        MyItem.AutoQuote = True
        IncrementComboIndex(True, True)
        ' Same Disable/Enable pairing as the two replication combos above, with
        ' +DISABLE_NTDSCONN_XLATE listed first.
        SetComboBoxData(MyItem.ComboBoxItems, "Disable", "+DISABLE_NTDSCONN_XLATE", _
        IncrementComboIndex(False, False))
        SetComboBoxData(MyItem.ComboBoxItems, "Enable", "-DISABLE_NTDSCONN_XLATE", _
        IncrementComboIndex(False, False))
        MyItem.ForceTextValueColorToSwitchColor = True
        MyItem.PermanentBgColor = _
        globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = SyntaxPos
        ReDim Preserve InitializeRepAdminOptionsData.Item( _
            m_CtrList)
        InitializeRepAdminOptionsData.Item(m_CtrList) = _
        MyItem
        MyItem = InitializeMyCommandItem()
        m_CtrList += 1
        SyntaxPos += 1
        MyItem.Index = m_CtrList
        MyItem.DisplayName = "Home server DNS name"
        ' Same settings as the Home server item of the modify module: a colon switch with
        ' ConcatenateTextValueToPrevText and no AutoQuote.
        MyItem.Switch = "/homeserver:"
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.ConcatenateTextValueToPrevText = True
        MyItem.PermanentBgColor = _
        globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = SyntaxPos
        ReDim Preserve InitializeRepAdminOptionsData.Item( _
            m_CtrList)
        InitializeRepAdminOptionsData.Item(m_CtrList) = _
        MyItem
        MyItem = InitializeMyCommandItem()
        m_CtrList += 1
        SyntaxPos += 1
        MyItem.Index = m_CtrList
        MyItem.DisplayName = "Domain\User"
        MyItem.Switch = "/u:"
        MyItem.AutoQuote = True
        ' Group numbers 5 here, 6 for /pw: and 74 for /retry match the ones the modify module
        ' gives its matching items.
        MyItem.SharedValuesGroupIndex = 5
        MyItem.ConcatenateTextValueToPrevText = True
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        MyItem.PermanentBgColor = _
        globalItemGroup_3_BackgroundColoR_
        MyItem.SyntaxPosition = SyntaxPos
        ReDim Preserve InitializeRepAdminOptionsData.Item( _
            m_CtrList)
        InitializeRepAdminOptionsData.Item(m_CtrList) = _
        MyItem
        MyItem = InitializeMyCommandItem()
        m_CtrList += 1
        SyntaxPos += 1
        MyItem.Index = m_CtrList
        MyItem.DisplayName = "User's password"
        ' The dependency names the /u: switch of the Domain\User item just above, tying this
        ' required password to it.
        MyItem.DependencyPolicies = "/u:^1~2"
        MyItem.Switch = "/pw:"
        MyItem.SharedValuesGroupIndex = 6
        MyItem.IsRequired = True
        MyItem.ConcatenateTextValueToPrevText = True
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.IsPassword = True
        MyItem.PermanentBgColor = _
        globalItemGroup_3_BackgroundColoR_
        MyItem.SyntaxPosition = SyntaxPos
        ReDim Preserve InitializeRepAdminOptionsData.Item( _
            m_CtrList)
        InitializeRepAdminOptionsData.Item(m_CtrList) = _
        MyItem
        MyItem = InitializeMyCommandItem()
        m_CtrList += 1
        SyntaxPos += 1
        MyItem.Index = m_CtrList
        MyItem.DisplayName = "Retry failed DC binding"
        MyItem.Switch = "/retry"
        MyItem.InputControlType = InputControlTypeEnum.CheckBox
        ' A CheckBox with a bare switch and no value, placed last before Help as in the modify
        ' module.
        MyItem.SharedValuesGroupIndex = 74
        MyItem.PermanentBgColor = _
        globalItemGroup_3_BackgroundColoR_
        MyItem.SyntaxPosition = SyntaxPos
        ReDim Preserve InitializeRepAdminOptionsData.Item( _
        m_CtrList)
        InitializeRepAdminOptionsData.Item(m_CtrList) = _
        MyItem

        'Initialize Help item
        MyItem = Nothing
        ' Help starts from MyItem = Nothing rather than InitializeMyCommandItem, so it carries
        ' only the fields set below; m_CtrList is still advanced so it follows the twelve input
        ' items.
        m_CtrList += 1
        SyntaxPos += 1
        MyItem.Index = m_CtrList
        MyItem.DisplayName = "Help"
        MyItem.Switch = "/help:options"

        '*NOTE: Only use ONE of two ExecuteOnDBLClick and ExecuteOnSingleClick properties
        MyItem.ExecuteOnDBLClick = True

        MyItem.PermanentBgColor = _
        globalHelpItemBackgroundColoR_
        MyItem.IsHelpItem = True
        ' Help takes globalNextSyntaxPosition_ itself rather than SyntaxPos, so with that value N
        ' its position N is below every input item here (N + 1 to N + 12).
        MyItem.SyntaxPosition = _
        globalNextSyntaxPosition_
        ReDim Preserve InitializeRepAdminOptionsData.Item( _
            m_CtrList)
        InitializeRepAdminOptionsData.Item(m_CtrList) = _
        MyItem

        ' m_CtrList holds the last index used: twelve input items at 0 to 11 plus Help at 12 give
        ' Count = 13.
        InitializeRepAdminOptionsData.Count = m_CtrList + 1

    End Function

End Module
