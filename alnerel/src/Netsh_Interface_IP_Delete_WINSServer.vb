''' <summary>
''' Builds the items for the "netsh interface ip delete winsserver" command: the shared interface
''' item, an address field that also offers "all", and a help entry. The items are appended in order
''' with ReDim Preserve, and paired counters give them Index 0 to 2 and SyntaxPosition 6 to 8. Count
''' is set from the last index before the collection is returned.
''' </summary>
Module Netsh_Interface_IP_Delete_WINSServer
    Public Function InitializeNetshInterfaceIPDeleteWINSServerData() As MyCommandItemCollection
        Dim tempCommandObj As MyCommandItemCollection

        ''========Executable Command Structure====================
        'netsh interface ip delete winsserver [interface=]<string> [[address]=<IPv4 address>|all]

        ''========Parameters Description===========================
        '[interface=]<String>
        'Specifies the index or the name of the interface.
        '[address=]<IPv4 address>
        'Specifies the IP address of the WINS server.
        'all
        'Specifies that all WINS servers should be removed from the list.
        tempCommandObj.ExtractDataOfSelectedItemOnly = False
        tempCommandObj.IsEndOfBranch = True
        tempCommandObj.CurrentlySelectedItemIndex = -1

        '--------------------
        Dim tempCommandItem As MyCommandItem
        Dim itemIndex As Integer = -1
        Dim syntaxPosition As Integer = 5
        '--------------------
        itemIndex = itemIndex + 1
        syntaxPosition = syntaxPosition + 1
        ReDim Preserve tempCommandObj.Item(itemIndex)
        ' Only Index and SyntaxPosition are changed on the shared interface item here, so its
        ' switch stays as the shared initializer set it.
        tempCommandObj.Item(itemIndex) = InitializeNesthInterfaceNameSharedSwitchData()
        tempCommandObj.Item(itemIndex).Index = itemIndex
        tempCommandObj.Item(itemIndex).SyntaxPosition = syntaxPosition

        '--------------------
        tempCommandItem = InitializeMyCommandItem()

        itemIndex = itemIndex + 1
        syntaxPosition = syntaxPosition + 1
        tempCommandItem.Index = itemIndex
        tempCommandItem.DisplayName = "IP Address"
        tempCommandItem.Switch = "address="
        ' A TextAndComboBox lets the user type a server address or pick the single listed option,
        ' whose switch is "all". ReDim with upper bound 0 gives that one entry, and Count 1
        ' matches it.
        tempCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ReDim tempCommandItem.ComboBoxItems.Item(0)
        tempCommandItem.ComboBoxItems.Count = 1
        IncrementComboIndex(True, True)
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "Delete all configured IP addresses for WINS"
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "all"
        ' The address item is marked required, so either a typed address or "all" goes with the
        ' interface.
        tempCommandItem.IsRequired = True
        tempCommandItem.ConcatenateTextValueToPrevText = True
        tempCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        tempCommandItem.SyntaxPosition = syntaxPosition
        ReDim Preserve tempCommandObj.Item(itemIndex)
        tempCommandObj.Item(itemIndex) = tempCommandItem

        '============SAME ITEM GROUP End=========================
        '--------------------
        Dim helpCommandItem As New MyCommandItem
        itemIndex = itemIndex + 1
        syntaxPosition = syntaxPosition + 1
        helpCommandItem.Index = itemIndex
        helpCommandItem.DisplayName = "Help"
        ' This help item uses "?" as its switch, while the other builders here use "/?".
        helpCommandItem.Switch = "?"
        helpCommandItem.ExecuteOnDBLClick = True
        helpCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpCommandItem.IsHelpItem = True
        helpCommandItem.SyntaxPosition = syntaxPosition
        ReDim Preserve tempCommandObj.Item(itemIndex)
        tempCommandObj.Item(itemIndex) = helpCommandItem

        ' The last index is 2, so Count becomes 3.
        tempCommandObj.Count = itemIndex + 1

        InitializeNetshInterfaceIPDeleteWINSServerData = tempCommandObj
    End Function
End Module
