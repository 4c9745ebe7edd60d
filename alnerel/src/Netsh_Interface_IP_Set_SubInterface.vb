' Builds the input items for setting sub-interface properties: the shared interface item, an MTU
' field, a sub-interface LUID field, a store choice, and help. Items are numbered in the order
' they are appended, with Index counting from 0 and SyntaxPosition from 6, and each is stored in a
' slot made by growing the array by one. The collection is flagged as a branch end with no
' selection. Count is written once, at the end.
Option Strict On
Module Netsh_Interface_IP_Set_SubInterface


    Function InitializeNetshInterfaceIPSetSubInterfaceData() As MyCommandItemCollection

        Dim m_CmdItm_c As MyCommandItem
        Dim localctrlData As MyCommandItemCollection


        localctrlData = New MyCommandItemCollection
        localctrlData.ExtractDataOfSelectedItemOnly = False
        localctrlData.IsEndOfBranch = True
        localctrlData.CurrentlySelectedItemIndex = -1

        ' We DO NOT require m_CmdItm_c after this temporary variable is used to store the data structure
        m_CmdItm_c = New MyCommandItem
        ' Index starts one below 0 and the syntax position one below 6 because each block
        ' increments before assigning.
        Dim mciIndx_ As Integer = -1
        Dim nCrtSyntaxPos As Integer = 5

        mciIndx_ += 1
        nCrtSyntaxPos += 1

        ' ReDim Preserve creates slot 0 here, and each later block repeats this for its own slot
        ' without losing earlier entries.
        ReDim Preserve localctrlData.Item(mciIndx_)
        ' The shared interface definition is repositioned here as Index 0 and SyntaxPosition 6,
        ' with its switch set to interface=.
        localctrlData.Item(mciIndx_) = _Netsh_InterfaceName_Shared_Switch.InitializeNesthInterfaceNameSharedSwitchData()
        localctrlData.Item(mciIndx_).Index = mciIndx_
        localctrlData.Item(mciIndx_).SyntaxPosition = nCrtSyntaxPos
        localctrlData.Item(mciIndx_).Switch = "interface="

        m_CmdItm_c = InitializeMyCommandItem()
        mciIndx_ += 1
        nCrtSyntaxPos += 1

        m_CmdItm_c.Index = mciIndx_
        m_CmdItm_c.DisplayName = "MTU"
        m_CmdItm_c.Switch = "mtu="
        m_CmdItm_c.InputControlType = InputControlTypeEnum.TextBox
        ' The MTU and LUID items do not set IsRequired, so they keep whatever
        ' InitializeMyCommandItem() gave them.
        m_CmdItm_c.ConcatenateTextValueToPrevText = True

        m_CmdItm_c.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        m_CmdItm_c.SyntaxPosition = nCrtSyntaxPos
        ReDim Preserve localctrlData.Item(mciIndx_)
        localctrlData.Item(mciIndx_) = m_CmdItm_c

        m_CmdItm_c = InitializeMyCommandItem()
        mciIndx_ += 1
        nCrtSyntaxPos += 1

        m_CmdItm_c.Index = mciIndx_
        m_CmdItm_c.DisplayName = "LUID of Sub-interface"
        m_CmdItm_c.Switch = "subinterface="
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
        m_CmdItm_c.DisplayName = "Store"
        m_CmdItm_c.Switch = "store="
        m_CmdItm_c.InputControlType = InputControlTypeEnum.ComboBox
        ' Two slots (upper bound 1) for active and persistent; Count must agree with the ReDim
        ' size.
        ReDim m_CmdItm_c.ComboBoxItems.Item(2 - 1)
        m_CmdItm_c.ComboBoxItems.Count = 2
        ' The IncrementComboIndex sequence decides which slot each line writes, so each
        ' DisplayName must be followed by its own Switch.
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

        ' Help is last, at Index 4 and SyntaxPosition 10.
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

        ' Count becomes 5, one more than the last index used.
        localctrlData.Count = mciIndx_ + 1

        Return localctrlData

    End Function

End Module
