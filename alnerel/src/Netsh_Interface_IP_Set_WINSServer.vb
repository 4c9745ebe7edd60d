' Builds the input items for setting WINS servers on an interface: the shared interface item, a
' required DHCP/static source choice, a server address field, and help. Items are appended in
' order with Index counting from 0 and SyntaxPosition from 6, growing the array by one slot per
' item. The server address carries a dependency string tied to the static source choice. Count is
' set only after the help item is placed.
Option Strict On
Module Netsh_Interface_IP_Set_WINSServer


    Function InitializeNetshInterfaceIPSetWINSServerData() As MyCommandItemCollection

        Dim m_CmdItm_c As MyCommandItem
        Dim localctrlData As MyCommandItemCollection


        localctrlData = New MyCommandItemCollection
        localctrlData.ExtractDataOfSelectedItemOnly = False
        localctrlData.IsEndOfBranch = True
        localctrlData.CurrentlySelectedItemIndex = -1

        ' We DO NOT require m_CmdItm_c after this temporary variable is used to store the data structure
        m_CmdItm_c = New MyCommandItem
        Dim mciIndx_ As Integer = -1
        Dim nCrtSyntaxPos As Integer = 5


        mciIndx_ += 1
        nCrtSyntaxPos += 1

        ReDim Preserve localctrlData.Item(mciIndx_)
        ' Only Index and SyntaxPosition are overwritten here; the Switch is left as the shared
        ' initializer set it.
        localctrlData.Item(mciIndx_) = _Netsh_InterfaceName_Shared_Switch.InitializeNesthInterfaceNameSharedSwitchData()
        localctrlData.Item(mciIndx_).Index = mciIndx_
        localctrlData.Item(mciIndx_).SyntaxPosition = nCrtSyntaxPos


        m_CmdItm_c = InitializeMyCommandItem()
        mciIndx_ += 1
        nCrtSyntaxPos += 1

        m_CmdItm_c.Index = mciIndx_
        m_CmdItm_c.DisplayName = "Source"
        m_CmdItm_c.Switch = "source="
        m_CmdItm_c.InputControlType = InputControlTypeEnum.ComboBox
        ' Source is required, and its two choices map to the dhcp and static switch values.
        m_CmdItm_c.IsRequired = True
        ReDim m_CmdItm_c.ComboBoxItems.Item(2 - 1)
        m_CmdItm_c.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "DHCP"
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "dhcp"
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Static"
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "static"
        m_CmdItm_c.ConcatenateTextValueToPrevText = True

        m_CmdItm_c.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        m_CmdItm_c.SyntaxPosition = nCrtSyntaxPos
        ReDim Preserve localctrlData.Item(mciIndx_)
        localctrlData.Item(mciIndx_) = m_CmdItm_c


        m_CmdItm_c = InitializeMyCommandItem()
        mciIndx_ += 1
        nCrtSyntaxPos += 1

        m_CmdItm_c.DisplayName = "Server Address"
        m_CmdItm_c.Switch = "addr="
        ' The dependency string names the source= switch and its static choice from the item
        ' above, so it has to be kept in step if either is renamed.
        m_CmdItm_c.DependencyPolicies = "source=static^13~24"
        m_CmdItm_c.Index = mciIndx_
        ' The address can be typed in, or the single combo choice none can be picked to clear the
        ' list.
        m_CmdItm_c.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Upper bound 0 gives one combo slot, matching Count = 1.
        ReDim m_CmdItm_c.ComboBoxItems.Item(1 - 1)
        m_CmdItm_c.ComboBoxItems.Count = 1
        IncrementComboIndex(True, True)
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Clear the list of WINS servers"
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "none"
        m_CmdItm_c.ConcatenateTextValueToPrevText = True
        m_CmdItm_c.AutoQuote = True
        m_CmdItm_c.SyntaxPosition = nCrtSyntaxPos
        m_CmdItm_c.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ReDim Preserve localctrlData.Item(mciIndx_)
        localctrlData.Item(mciIndx_) = m_CmdItm_c


        Dim mci_HelpItm_ As New MyCommandItem
        mciIndx_ += 1
        nCrtSyntaxPos += 1
        mci_HelpItm_.Index = mciIndx_
        mci_HelpItm_.DisplayName = "Help"
        mci_HelpItm_.Switch = "/?"
        mci_HelpItm_.ExecuteOnDBLClick = True
        mci_HelpItm_.PermanentBgColor = globalHelpItemBackgroundColoR_
        mci_HelpItm_.IsHelpItem = True
        mci_HelpItm_.SyntaxPosition = nCrtSyntaxPos

        ReDim Preserve localctrlData.Item(mciIndx_)
        localctrlData.Item(mciIndx_) = mci_HelpItm_

        ' Four items were placed (Index 0 to 3), so Count is 4.
        localctrlData.Count = mciIndx_ + 1

        Return localctrlData

    End Function

End Module
