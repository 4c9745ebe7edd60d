' Builds the two input items for showing interface addresses: the shared interface item, made
' optional, followed by help. The interface takes Index 0 and SyntaxPosition 6, help takes Index 1
' and SyntaxPosition 7, and Count ends at 2.
Option Strict On
Module Netsh_Interface_IP_Show_Address


    Function InitializeNetshInterfaceIPShowAddressData() As MyCommandItemCollection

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
        localctrlData.Item(mciIndx_) = _Netsh_InterfaceName_Shared_Switch.InitializeNesthInterfaceNameSharedSwitchData()
        localctrlData.Item(mciIndx_).Index = mciIndx_
        localctrlData.Item(mciIndx_).SyntaxPosition = nCrtSyntaxPos
        ' The shared item is overridden to optional, so this command does not demand an interface
        ' name.
        localctrlData.Item(mciIndx_).IsRequired = False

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

        ' Count is 1 + 1 = 2, kept in step with the array bound set by the last ReDim.
        localctrlData.Count = mciIndx_ + 1

        Return localctrlData

    End Function

End Module
