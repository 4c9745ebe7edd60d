' Builds the ordered input items for setting a route: a prefix, the shared interface item, next
' hop, site prefix length, metric, an advertisement choice, valid and preferred lifetimes, a store
' choice, and help. Unlike most of the sibling commands, the prefix comes before the interface
' item, so the interface lands at Index 1 and SyntaxPosition 7. Each item claims the next array
' slot and the next syntax position. Count is written only once every slot is filled. Prefix is
' the only item whose IsRequired this function sets.
Option Strict On
Module Netsh_Interface_IP_Set_Route


    ''' <summary>
    ''' Each call builds a new collection. The numbering depends on the order of the blocks below,
    ''' so inserting an item shifts the Index and SyntaxPosition of every later item.
    ''' </summary>
    Function InitializeNetshInterfaceIPSetRouteData() As MyCommandItemCollection

        Dim m_CmdItm_c As MyCommandItem
        Dim localctrlData As MyCommandItemCollection


        localctrlData = New MyCommandItemCollection
        localctrlData.ExtractDataOfSelectedItemOnly = False
        localctrlData.IsEndOfBranch = True
        localctrlData.CurrentlySelectedItemIndex = -1

        ' We DO NOT require m_CmdItm_c after this temporary variable is used to store the data structure
        m_CmdItm_c = New MyCommandItem
        ' Starting values of -1 and 5 give the first item Index 0 and SyntaxPosition 6, because
        ' both counters are incremented before use.
        Dim mciIndx_ As Integer = -1
        Dim nCrtSyntaxPos As Integer = 5

        ' Prefix is built first and stored in slot 0, ahead of the interface item.
        m_CmdItm_c = InitializeMyCommandItem()
        mciIndx_ += 1
        nCrtSyntaxPos += 1

        m_CmdItm_c.Index = mciIndx_
        m_CmdItm_c.DisplayName = "Prefix"
        m_CmdItm_c.Switch = "prefix="
        m_CmdItm_c.InputControlType = InputControlTypeEnum.TextBox
        m_CmdItm_c.IsRequired = True
        m_CmdItm_c.ConcatenateTextValueToPrevText = True

        m_CmdItm_c.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        m_CmdItm_c.SyntaxPosition = nCrtSyntaxPos
        ' Growing the array one slot at a time keeps Item(i).Index equal to i, and the slot has to
        ' exist before the next line assigns into it.
        ReDim Preserve localctrlData.Item(mciIndx_)
        localctrlData.Item(mciIndx_) = m_CmdItm_c


        mciIndx_ += 1
        nCrtSyntaxPos += 1

        ' The slot is grown first, so the shared item can be stored and then patched in place.
        ReDim Preserve localctrlData.Item(mciIndx_)
        ' Taking the shared item and overwriting its Index, SyntaxPosition and Switch lets one
        ' interface definition serve several commands at different positions; here it becomes
        ' Index 1, SyntaxPosition 7.
        localctrlData.Item(mciIndx_) = _Netsh_InterfaceName_Shared_Switch.InitializeNesthInterfaceNameSharedSwitchData()
        localctrlData.Item(mciIndx_).Index = mciIndx_
        localctrlData.Item(mciIndx_).SyntaxPosition = nCrtSyntaxPos
        localctrlData.Item(mciIndx_).Switch = "interface="


        m_CmdItm_c = InitializeMyCommandItem()
        mciIndx_ += 1
        nCrtSyntaxPos += 1

        m_CmdItm_c.Index = mciIndx_
        m_CmdItm_c.DisplayName = "Next Hop"
        m_CmdItm_c.Switch = "nexthop="
        m_CmdItm_c.InputControlType = InputControlTypeEnum.TextBox
        ' Next Hop, Site Prefix Length and Metric are optional text fields; none of them sets
        ' IsRequired.
        m_CmdItm_c.ConcatenateTextValueToPrevText = True

        m_CmdItm_c.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        m_CmdItm_c.SyntaxPosition = nCrtSyntaxPos
        ReDim Preserve localctrlData.Item(mciIndx_)
        localctrlData.Item(mciIndx_) = m_CmdItm_c

        m_CmdItm_c = InitializeMyCommandItem()
        mciIndx_ += 1
        nCrtSyntaxPos += 1

        m_CmdItm_c.Index = mciIndx_
        m_CmdItm_c.DisplayName = "Site Prefix Length"
        m_CmdItm_c.Switch = "siteprefixlength="
        m_CmdItm_c.InputControlType = InputControlTypeEnum.TextBox
        m_CmdItm_c.ConcatenateTextValueToPrevText = True

        m_CmdItm_c.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        m_CmdItm_c.SyntaxPosition = nCrtSyntaxPos
        ReDim Preserve localctrlData.Item(mciIndx_)
        localctrlData.Item(mciIndx_) = m_CmdItm_c

        m_CmdItm_c = InitializeMyCommandItem()
        mciIndx_ += 1
        nCrtSyntaxPos += 1

        m_CmdItm_c.Index = mciIndx_
        m_CmdItm_c.DisplayName = "Metric"
        m_CmdItm_c.Switch = "metric="
        m_CmdItm_c.InputControlType = InputControlTypeEnum.TextBox
        m_CmdItm_c.ConcatenateTextValueToPrevText = True

        m_CmdItm_c.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        m_CmdItm_c.SyntaxPosition = nCrtSyntaxPos
        ReDim Preserve localctrlData.Item(mciIndx_)
        localctrlData.Item(mciIndx_) = m_CmdItm_c


        m_CmdItm_c = InitializeMyCommandItem()
        mciIndx_ += 1
        nCrtSyntaxPos += 1


        m_CmdItm_c.Index = mciIndx_
        m_CmdItm_c.DisplayName = "Route Advertisements"
        m_CmdItm_c.Switch = "publish="
        m_CmdItm_c.InputControlType = InputControlTypeEnum.ComboBox
        ' Upper bound 3 - 1 = 2 yields three slots for the three publish choices, and Count must
        ' match that size.
        ReDim m_CmdItm_c.ComboBoxItems.Item(3 - 1)
        m_CmdItm_c.ComboBoxItems.Count = 3

        ' Display text and switch are written in pairs, in the slot order the IncrementComboIndex
        ' calls produce, so no, yes and immortal keep their listed order.
        IncrementComboIndex(True, True)
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Not advertised in Route Advertisements. (default)"
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "no"
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Advertised in Route Advertisements"
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "yes"
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Advertised in Route Advertisements with an infinite lifetime."
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "immortal"

        m_CmdItm_c.ConcatenateTextValueToPrevText = True

        m_CmdItm_c.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        m_CmdItm_c.SyntaxPosition = nCrtSyntaxPos
        ReDim Preserve localctrlData.Item(mciIndx_)
        localctrlData.Item(mciIndx_) = m_CmdItm_c


        m_CmdItm_c = InitializeMyCommandItem()
        mciIndx_ += 1
        nCrtSyntaxPos += 1


        m_CmdItm_c.Index = mciIndx_
        m_CmdItm_c.DisplayName = "Valid Life time"
        m_CmdItm_c.Switch = "validlifetime="
        ' TextAndComboBox pairs a typed value with a combo list; here the list holds a single
        ' infinite choice.
        m_CmdItm_c.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' 1 - 1 gives upper bound 0, which is exactly one combo slot.
        ReDim m_CmdItm_c.ComboBoxItems.Item(1 - 1)
        m_CmdItm_c.ComboBoxItems.Count = 1

        IncrementComboIndex(True, True)
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Infinite"
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "infinite"
        m_CmdItm_c.ConcatenateTextValueToPrevText = True

        m_CmdItm_c.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        m_CmdItm_c.SyntaxPosition = nCrtSyntaxPos
        ReDim Preserve localctrlData.Item(mciIndx_)
        localctrlData.Item(mciIndx_) = m_CmdItm_c


        m_CmdItm_c = InitializeMyCommandItem()
        mciIndx_ += 1
        nCrtSyntaxPos += 1

        m_CmdItm_c.Index = mciIndx_
        m_CmdItm_c.DisplayName = "Preferred Life time"
        m_CmdItm_c.Switch = "preferredlifetime="
        m_CmdItm_c.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Same single infinite choice as the valid lifetime above, in its own one-slot list.
        ReDim m_CmdItm_c.ComboBoxItems.Item(1 - 1)
        m_CmdItm_c.ComboBoxItems.Count = 1

        IncrementComboIndex(True, True)
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Infinite"
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "infinite"
        m_CmdItm_c.ConcatenateTextValueToPrevText = True

        m_CmdItm_c.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        m_CmdItm_c.SyntaxPosition = nCrtSyntaxPos
        ReDim Preserve localctrlData.Item(mciIndx_)
        localctrlData.Item(mciIndx_) = m_CmdItm_c

        ' Store is the ninth item, at Index 8 and SyntaxPosition 14.
        m_CmdItm_c = InitializeMyCommandItem()
        mciIndx_ += 1
        nCrtSyntaxPos += 1

        m_CmdItm_c.Index = mciIndx_
        m_CmdItm_c.DisplayName = "Store"
        m_CmdItm_c.Switch = "store="
        m_CmdItm_c.InputControlType = InputControlTypeEnum.ComboBox
        ReDim m_CmdItm_c.ComboBoxItems.Item(2 - 1)
        m_CmdItm_c.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Address will disappear on next boot"
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Address will be persistent (Default)"
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"
        m_CmdItm_c.ConcatenateTextValueToPrevText = True

        m_CmdItm_c.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        m_CmdItm_c.SyntaxPosition = nCrtSyntaxPos
        ReDim Preserve localctrlData.Item(mciIndx_)
        localctrlData.Item(mciIndx_) = m_CmdItm_c

        ' Help takes the last slot, at Index 9 and SyntaxPosition 15.
        Dim mci_HelpItm_ As New MyCommandItem
        mciIndx_ += 1
        nCrtSyntaxPos += 1
        mci_HelpItm_.Index = mciIndx_
        mci_HelpItm_.DisplayName = "Help"
        mci_HelpItm_.Switch = "?"
        mci_HelpItm_.ExecuteOnDBLClick = True
        mci_HelpItm_.PermanentBgColor = globalHelpItemBackgroundColoR_
        mci_HelpItm_.IsHelpItem = True
        mci_HelpItm_.SyntaxPosition = nCrtSyntaxPos

        ReDim Preserve localctrlData.Item(mciIndx_)
        localctrlData.Item(mciIndx_) = mci_HelpItm_

        ' Ten items were added, so Count = 9 + 1 = 10. It must be updated by hand whenever an item
        ' is added or removed.
        localctrlData.Count = mciIndx_ + 1

        Return localctrlData

    End Function

End Module
