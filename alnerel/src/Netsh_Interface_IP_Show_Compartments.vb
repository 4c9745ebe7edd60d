' Builds the input items for showing compartments: a compartment ID field, a display level choice,
' a store choice, and help. Unlike most of the sibling commands, it has no interface item, so the
' compartment ID takes Index 0 and SyntaxPosition 6. Each item is appended into a newly grown slot
' and numbered from the running counters. Count is set once, at the end.
Option Strict On
Module Netsh_Interface_IP_Show_Compartments


    Function InitializeNetshInterfaceIPShowCompartmentsData() As MyCommandItemCollection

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


        ' Compartment ID is an optional text field with AutoQuote set; it does not set IsRequired.
        m_CmdItm_c = InitializeMyCommandItem()
        mciIndx_ += 1
        nCrtSyntaxPos += 1
        m_CmdItm_c.DisplayName = "Compartment ID"
        m_CmdItm_c.Switch = "compartment="
        m_CmdItm_c.Index = mciIndx_
        m_CmdItm_c.InputControlType = InputControlTypeEnum.TextBox
        m_CmdItm_c.ConcatenateTextValueToPrevText = True
        m_CmdItm_c.AutoQuote = True

        m_CmdItm_c.SyntaxPosition = nCrtSyntaxPos
        m_CmdItm_c.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ReDim Preserve localctrlData.Item(mciIndx_)
        localctrlData.Item(mciIndx_) = m_CmdItm_c


        m_CmdItm_c = InitializeMyCommandItem()
        mciIndx_ += 1
        nCrtSyntaxPos += 1


        m_CmdItm_c.Index = mciIndx_
        m_CmdItm_c.DisplayName = "Level Of Display"
        m_CmdItm_c.Switch = "level="
        m_CmdItm_c.SharedValuesGroupIndex = 44
        m_CmdItm_c.InputControlType = InputControlTypeEnum.ComboBox
        ' Two combo slots hold normal and verbose, so growing this list means changing both the
        ' ReDim bound and Count.
        ReDim m_CmdItm_c.ComboBoxItems.Item(2 - 1)
        m_CmdItm_c.ComboBoxItems.Count = 2

        ' Each IncrementComboIndex call picks the slot for the next write, so normal must stay
        ' paired with its text, followed by verbose.
        IncrementComboIndex(True, True)
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Display one line per compartment."
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "normal"
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Display extra information on each compartment."
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "verbose"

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
        ' Two slots for the active and persistent store choices, sized the same way as the level
        ' list.
        ReDim m_CmdItm_c.ComboBoxItems.Item(2 - 1)
        m_CmdItm_c.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Show compartments in the stack (default)"
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Show persistent compartments"
        m_CmdItm_c.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"

        m_CmdItm_c.ConcatenateTextValueToPrevText = True

        m_CmdItm_c.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        m_CmdItm_c.SyntaxPosition = nCrtSyntaxPos
        ReDim Preserve localctrlData.Item(mciIndx_)
        localctrlData.Item(mciIndx_) = m_CmdItm_c

        ' The help item comes last, at Index 3 and SyntaxPosition 9.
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

        ' Count = 3 + 1 = 4.
        localctrlData.Count = mciIndx_ + 1

        Return localctrlData

    End Function

End Module
