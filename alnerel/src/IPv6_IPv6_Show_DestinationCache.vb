' Builds a new collection for the IPv6 show destinationcache command with four entries: interface,
' destination address, display level and help. The interface entry comes from a shared builder in
' _Netsh_InterfaceName_Shared_Switch and is then adjusted, while the other entries are filled
' here. Slots and syntax positions come from the iIndeX and iCmd counters, and Count is set from
' the last index at the end.
Imports System.Windows
Module IPv6_IPv6_Show_DestinationCache
    '#########################################################
    '#Initialization Code For Netsh Interface  IPv6  IPv6  Show destinationcache
    '#########################################################
    Public Function InitializeNetshInterfaceIPv6IPv6ShowDestinationCacheData() As alnerel.MyCommandItemCollection
        Dim tmpMyCmdItemObject As alnerel.MyCommandItem, RetCol As New alnerel.MyCommandItemCollection()
        RetCol.ExtractDataOfSelectedItemOnly = False : RetCol.IsEndOfBranch = True : RetCol.CurrentlySelectedItemIndex = -1
        tmpMyCmdItemObject = New alnerel.MyCommandItem
        ' Pre-incrementing from -1 and 6 gives the first entry index 0 and position 7; each later
        ' entry adds one to both.
        Dim iIndeX As Integer = -1, iCmd As Integer = 6
        ' The shared interface entry is placed first. Its Index, SyntaxPosition, IsRequired and
        ' Switch are then overwritten, so this command's values do not depend on what the shared
        ' builder sets. Here it becomes optional, with switch "interface=" at index 0 and position
        ' 7.
        iIndeX += 1 : iCmd += 1 : ReDim Preserve RetCol.Item(iIndeX) : RetCol.Item(iIndeX) = _Netsh_InterfaceName_Shared_Switch.InitializeNesthInterfaceNameSharedSwitchData() : RetCol.Item(iIndeX).Index = iIndeX : RetCol.Item(iIndeX).SyntaxPosition = iCmd : RetCol.Item(iIndeX).IsRequired = False : RetCol.Item(iIndeX).Switch = "interface="
        tmpMyCmdItemObject = Functions.InitializeMyCommandItem() : iIndeX += 1 : iCmd += 1
        ' The destination address is a free-text entry with AutoQuote, at index 1 and position 8.
        tmpMyCmdItemObject.DisplayName = "IPv6 Address Of Destination" : tmpMyCmdItemObject.Index = iIndeX : tmpMyCmdItemObject.InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox : tmpMyCmdItemObject.ConcatenateTextValueToPrevText = True : tmpMyCmdItemObject.AutoQuote = True : tmpMyCmdItemObject.Switch = "address=" : tmpMyCmdItemObject.SyntaxPosition = iCmd : tmpMyCmdItemObject.PermanentBgColor = alnerel.Declarations.globalItemGroup_1_BackgroundColoR_
        ReDim Preserve RetCol.Item(iIndeX)
        RetCol.Item(iIndeX) = tmpMyCmdItemObject
        tmpMyCmdItemObject = Functions.InitializeMyCommandItem() : iIndeX += 1 : iCmd += 1
        tmpMyCmdItemObject.Index = iIndeX : tmpMyCmdItemObject.DisplayName = "Display Level" : tmpMyCmdItemObject.Switch = "level=" : tmpMyCmdItemObject.InputControlType = alnerel.Declarations.InputControlTypeEnum.ComboBox
        tmpMyCmdItemObject.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {} : tmpMyCmdItemObject.ComboBoxItems.Count = 2
        ' Reset IncrementComboIndex before the four indexed writes, and keep them in label, value,
        ' label, value order, as in the other counter-built files.
        IncrementComboIndex(True, True)
        tmpMyCmdItemObject.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Display one line per entry."
        tmpMyCmdItemObject.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "normal"
        tmpMyCmdItemObject.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Display extra information on each entry."
        tmpMyCmdItemObject.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "verbose"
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
        ' The last index of 3 gives Count 4, with positions 7 through 10 and help last.
        RetCol.Count = iIndeX + 1
        Return RetCol
    End Function
End Module
