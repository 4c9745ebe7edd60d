' Builds and returns a new option collection for the IPv6 show compartments command, holding
' compartment ID, display level, store and help entries. Unlike the files that write into the
' shared tree by path, it grows RetCol locally and touches no shared tree node. Two counters drive
' it: iIndeX gives each entry's slot and Index, and iCmd gives its SyntaxPosition. Both are
' advanced before each entry is filled.
Imports System.Windows
Module IPv6_IPv6_Show_Compartments
    '#########################################################
    '#Initialization Code For Netsh Interface  IPv6  IPv6  Show compartments
    '#########################################################
    Public Function InitializeNetshInterfaceIPv6IPv6ShowCompartmentsData() As alnerel.MyCommandItemCollection
        Dim tmpMyCmdItemObject As alnerel.MyCommandItem, RetCol As New alnerel.MyCommandItemCollection()
        RetCol.ExtractDataOfSelectedItemOnly = False : RetCol.IsEndOfBranch = True : RetCol.CurrentlySelectedItemIndex = -1
        tmpMyCmdItemObject = New alnerel.MyCommandItem
        ' Starting at -1 and 6 with pre-increment gives the first entry index 0 and position 7.
        ' After four entries, iIndeX is 3 and iCmd is 10.
        Dim iIndeX As Integer = -1, iCmd As Integer = 6
        tmpMyCmdItemObject = Functions.InitializeMyCommandItem() : iIndeX += 1 : iCmd += 1
        tmpMyCmdItemObject.DisplayName = "Compartment ID" : tmpMyCmdItemObject.Switch = "compartment="
        tmpMyCmdItemObject.Index = iIndeX : tmpMyCmdItemObject.InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox : tmpMyCmdItemObject.ConcatenateTextValueToPrevText = True : tmpMyCmdItemObject.AutoQuote = True : tmpMyCmdItemObject.SyntaxPosition = iCmd : tmpMyCmdItemObject.PermanentBgColor = alnerel.Declarations.globalItemGroup_1_BackgroundColoR_
        ' ReDim Preserve grows the item array to upper bound iIndeX while keeping the earlier
        ' entries. The slot must exist before the assignment that follows.
        ReDim Preserve RetCol.Item(iIndeX)
        RetCol.Item(iIndeX) = tmpMyCmdItemObject
        tmpMyCmdItemObject = Functions.InitializeMyCommandItem() : iIndeX += 1 : iCmd += 1
        tmpMyCmdItemObject.Index = iIndeX : tmpMyCmdItemObject.DisplayName = "Display Level" : tmpMyCmdItemObject.Switch = "level=" : tmpMyCmdItemObject.InputControlType = alnerel.Declarations.InputControlTypeEnum.ComboBox
        tmpMyCmdItemObject.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {} : tmpMyCmdItemObject.ComboBoxItems.Count = 2
        ' IncrementComboIndex(True, True) is called before each combo's four indexed writes, which
        ' take their slot from its return value rather than from literals. Keep the reset call
        ' first and the writes in label, value, label, value order.
        IncrementComboIndex(True, True)
        tmpMyCmdItemObject.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Display one line per compartment."
        tmpMyCmdItemObject.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "normal"
        tmpMyCmdItemObject.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Display extra information on each compartment."
        tmpMyCmdItemObject.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "verbose"
        tmpMyCmdItemObject.ConcatenateTextValueToPrevText = True : tmpMyCmdItemObject.PermanentBgColor = alnerel.Declarations.globalItemGroup_1_BackgroundColoR_
        tmpMyCmdItemObject.SyntaxPosition = iCmd
        ReDim Preserve RetCol.Item(iIndeX)
        RetCol.Item(iIndeX) = tmpMyCmdItemObject
        tmpMyCmdItemObject = Functions.InitializeMyCommandItem() : iIndeX += 1 : iCmd += 1
        tmpMyCmdItemObject.Index = iIndeX : tmpMyCmdItemObject.DisplayName = "Store" : tmpMyCmdItemObject.Switch = "store=" : tmpMyCmdItemObject.InputControlType = alnerel.Declarations.InputControlTypeEnum.ComboBox
        tmpMyCmdItemObject.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {} : tmpMyCmdItemObject.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        tmpMyCmdItemObject.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Show compartments in the stack (default)"
        tmpMyCmdItemObject.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
        tmpMyCmdItemObject.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Show persistent compartments"
        tmpMyCmdItemObject.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"
        tmpMyCmdItemObject.ConcatenateTextValueToPrevText = True : tmpMyCmdItemObject.PermanentBgColor = alnerel.Declarations.globalItemGroup_1_BackgroundColoR_
        tmpMyCmdItemObject.SyntaxPosition = iCmd
        ReDim Preserve RetCol.Item(iIndeX)
        RetCol.Item(iIndeX) = tmpMyCmdItemObject
        ' The help entry is created with New rather than Functions.InitializeMyCommandItem. It
        ' gets no input control, AutoQuote or group colour.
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
        ' Count is set once, at the end, from the last index: 3 + 1 = 4, matching the array length
        ' left by the final ReDim Preserve.
        RetCol.Count = iIndeX + 1
        Return RetCol
    End Function
End Module
