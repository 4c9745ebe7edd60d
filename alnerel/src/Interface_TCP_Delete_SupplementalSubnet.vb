''' <summary>
''' Builds the parameter list for the delete supplemental subnet command: required family and
''' Address items plus Help, in a MyCommandItemCollection whose Count is set last. It matches the
''' add form with the template item taken out, so each remaining item's Index and SyntaxPosition are
''' one lower than there.
''' </summary>
Module Interface_TCP_Delete_SupplementalSubnet
    ''' <summary>
    ''' Parameter list for deleting a supplemental subnet filter: family, Address and Help. There is
    ''' no template, so positions run 6 to 8.
    ''' </summary>
    Function InitializeNetshInterfaceTCPDeleteSupplementalSubnetData() As MyCommandItemCollection
        InitializeNetshInterfaceTCPDeleteSupplementalSubnetData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshInterfaceTCPDeleteSupplementalSubnetData.IsEndOfBranch = True
        InitializeNetshInterfaceTCPDeleteSupplementalSubnetData.CurrentlySelectedItemIndex = -1
        Dim anItem As New MyCommandItem
        Dim itmIdx As Integer = -1
        Dim syntaxPos As Integer = 5
        '------------------------------------------------------
        anItem = InitializeMyCommandItem()
        ' family gets index 0 and position 6, Address 1 and 7, Help 2 and 8.
        itmIdx = itmIdx + 1: syntaxPos = syntaxPos + 1
        anItem.Index = itmIdx
        anItem.DisplayName = "family"
        anItem.Switch = "family="
        anItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        anItem.IsRequired = True
        anItem.AutoQuote = True
        ' Only two choices, added through SetComboBoxData. Their Switch values, ipv4 and ipv6,
        ' follow family=.
        IncrementComboIndex(True, True)
        ' Here each choice takes its slot from one IncrementComboIndex(False, False) call, whereas
        ' the port lists size ComboBoxItems themselves and call IncrementComboIndex(False, True)
        ' once per field, and no item mixes the two styles.
        SetComboBoxData(anItem.ComboBoxItems, "IP v4", "ipv4", IncrementComboIndex(False, False))
        SetComboBoxData(anItem.ComboBoxItems, "IP v6", "ipv6", IncrementComboIndex(False, False))
        anItem.ConcatenateTextValueToPrevText = True
        anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        anItem.SyntaxPosition = syntaxPos
        ReDim Preserve InitializeNetshInterfaceTCPDeleteSupplementalSubnetData.Item(itmIdx)
        InitializeNetshInterfaceTCPDeleteSupplementalSubnetData.Item(itmIdx) = anItem
        '------------------------------------------------------

        anItem = InitializeMyCommandItem()
        ' Address takes the same settings as in the add form, so any change to how addresses are
        ' entered belongs in both methods.
        itmIdx = itmIdx + 1: syntaxPos = syntaxPos + 1
        anItem.Index = itmIdx
        anItem.DisplayName = "Address"
        anItem.Switch = "address="
        ' Typed entry with no browse dialog. AutoQuote is on, as in the add form.
        anItem.InputControlType = InputControlTypeEnum.TextBox
        anItem.IsRequired = True
        anItem.AutoQuote = True
        anItem.ConcatenateTextValueToPrevText = True
        anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        anItem.SyntaxPosition = syntaxPos
        ReDim Preserve InitializeNetshInterfaceTCPDeleteSupplementalSubnetData.Item(itmIdx)
        InitializeNetshInterfaceTCPDeleteSupplementalSubnetData.Item(itmIdx) = anItem
        '==============================================================

        Dim helpItm As New MyCommandItem
        ' Help is again made with New, not InitializeMyCommandItem, and lands at index 2, making
        ' Count 3 below.
        itmIdx = itmIdx + 1: syntaxPos = syntaxPos + 1
        helpItm.Index = itmIdx
        helpItm.DisplayName = "Help"
        helpItm.Switch = "?"
        helpItm.ExecuteOnDBLClick = True
        helpItm.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItm.IsHelpItem = True
        helpItm.SyntaxPosition = syntaxPos
        ReDim Preserve InitializeNetshInterfaceTCPDeleteSupplementalSubnetData.Item(itmIdx)
        InitializeNetshInterfaceTCPDeleteSupplementalSubnetData.Item(itmIdx) = helpItm
        '=========================================================================

        InitializeNetshInterfaceTCPDeleteSupplementalSubnetData.Count = itmIdx + 1
    End Function
End Module
