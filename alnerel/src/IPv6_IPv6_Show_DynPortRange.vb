' Builds a new collection for the IPv6 show dynportrange command with protocol, store and help
' entries. The counters iIndeX and iCmd, starting at -1 and 6, give indexes 0 to 2 and syntax
' positions 7 to 9. Each entry is added by growing the array one slot with ReDim Preserve, and
' Count is set from the last index once all entries are in place.
Imports System.Windows
Module IPv6_IPv6_Show_DynPortRange
    '#########################################################
    '#Initialization Code For Netsh Interface  IPv6  IPv6  Show dynportrange
    '#########################################################
    Public Function InitializeNetshInterfaceIPv6IPv6ShowDynPortRangeData() As alnerel.MyCommandItemCollection
        Dim tmpMyCmdItemObject As alnerel.MyCommandItem, RetCol As New alnerel.MyCommandItemCollection()
        RetCol.ExtractDataOfSelectedItemOnly = False : RetCol.IsEndOfBranch = True : RetCol.CurrentlySelectedItemIndex = -1
        tmpMyCmdItemObject = New alnerel.MyCommandItem
        Dim iIndeX As Integer = -1, iCmd As Integer = 6
        tmpMyCmdItemObject = Functions.InitializeMyCommandItem() : iIndeX += 1 : iCmd += 1
        tmpMyCmdItemObject.DisplayName = "Protocol" : tmpMyCmdItemObject.Switch = "protocol="
        ' Protocol is the only entry in this file marked IsRequired, and it offers just the values
        ' tcp and udp. Neither combo entry here sets AutoQuote, while the combos in the show
        ' address and show global files do.
        tmpMyCmdItemObject.Index = iIndeX : tmpMyCmdItemObject.InputControlType = alnerel.Declarations.InputControlTypeEnum.ComboBox : tmpMyCmdItemObject.IsRequired = True : tmpMyCmdItemObject.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {} : tmpMyCmdItemObject.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        tmpMyCmdItemObject.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "TCP"
        tmpMyCmdItemObject.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "tcp"
        tmpMyCmdItemObject.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "UDP"
        tmpMyCmdItemObject.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "udp"
        tmpMyCmdItemObject.ConcatenateTextValueToPrevText = True : tmpMyCmdItemObject.SyntaxPosition = iCmd : tmpMyCmdItemObject.PermanentBgColor = alnerel.Declarations.globalItemGroup_1_BackgroundColoR_
        ReDim Preserve RetCol.Item(iIndeX)
        RetCol.Item(iIndeX) = tmpMyCmdItemObject
        tmpMyCmdItemObject = Functions.InitializeMyCommandItem() : iIndeX += 1 : iCmd += 1
        ' Store offers active, marked as the default in its label, or persistent. Its array uses
        ' upper bound 1 for two slots, matching Count 2, as the protocol array does.
        tmpMyCmdItemObject.Index = iIndeX : tmpMyCmdItemObject.DisplayName = "Store" : tmpMyCmdItemObject.Switch = "store=" : tmpMyCmdItemObject.InputControlType = alnerel.Declarations.InputControlTypeEnum.ComboBox
        tmpMyCmdItemObject.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {} : tmpMyCmdItemObject.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        tmpMyCmdItemObject.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Show information in the stack (default)"
        tmpMyCmdItemObject.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
        tmpMyCmdItemObject.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Show persistent information"
        tmpMyCmdItemObject.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"
        tmpMyCmdItemObject.ConcatenateTextValueToPrevText = True : tmpMyCmdItemObject.PermanentBgColor = alnerel.Declarations.globalItemGroup_1_BackgroundColoR_
        tmpMyCmdItemObject.SyntaxPosition = iCmd
        ReDim Preserve RetCol.Item(iIndeX)
        RetCol.Item(iIndeX) = tmpMyCmdItemObject
        Dim CurrentItemObj_ As New alnerel.MyCommandItem()
        iIndeX += 1 : iCmd += 1
        CurrentItemObj_.Index = iIndeX
        CurrentItemObj_.DisplayName = "Help"
        CurrentItemObj_.Switch = "?"
        CurrentItemObj_.ExecuteOnDBLClick = True
        CurrentItemObj_.PermanentBgColor = alnerel.Declarations.globalHelpItemBackgroundColoR_
        CurrentItemObj_.IsHelpItem = True
        CurrentItemObj_.SyntaxPosition = iCmd
        ReDim Preserve RetCol.Item(iIndeX)
        RetCol.Item(iIndeX) = CurrentItemObj_
        ' With three entries, the last index is 2, so Count becomes 3 and help sits at position 9.
        RetCol.Count = iIndeX + 1
        Return RetCol
    End Function
End Module
