Option Explicit On 
Option Compare Binary

Module Netsh_Interface_IP_Show_SubInterfaces
    Public Function InitializeNetshInterfaceIPShowSubInterfacesData() As MyCommandItemCollection
        Dim R As New MyCommandItemCollection

        'Netsh interface ip Show subinterfaces [[interface=]<string>] [subinterface=<interface luid>] [[level=]normal | verbose] [[store=]active|persistent]
        'Example:
        'Netsh interface ip Show subinterfaces interface=Local Area Connection 2 subinterface=5000023 level=normal store=persistent

        'Input Test:
        'interface=" Local Area Connection 2 " subinterface="10 Mbps" level=normal store=persistent /?
        'or
        'interface=""" Local Area Connection 2 """ subinterface="10 Mbps" level=normal store=persistent

        With R
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim CI As New MyCommandItem

            Dim I As Integer = -1
            ' This starts at 5 because each entry increments before use, so the interface entry
            ' gets 6, subinterface 7, level 8, store 9 and help 10.
            Dim syntaxPosition As Integer = 5

            CI = InitializeMyCommandItem()
            I += 1 : syntaxPosition += 1
            CI.Index = I
            CI.DisplayName = "Interface Name"
            CI.Switch = "interface="
            ' Group 43 is shared with the interface entry of the neighbors list. Unlike that
            ' entry, IsRequired is left as InitializeMyCommandItem sets it.
            CI.SharedValuesGroupIndex = 43
            CI.InputControlType = InputControlTypeEnum.TextBox
            CI.BrowseDialogType = BrowseDialogTypeStruct.NicName
            ' Interface names can hold spaces, as the test inputs above show. This is the only
            ' entry in the list with AutoQuote set.
            CI.AutoQuote = True
            CI.ConcatenateTextValueToPrevText = True
            CI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            CI.SyntaxPosition = syntaxPosition
            ' Growing by one keeps the earlier entries, and after each ReDim the array length
            ' equals I + 1.
            ReDim Preserve .Item(I)
            .Item(I) = CI
            CI = InitializeMyCommandItem()
            I += 1 : syntaxPosition += 1
            CI.Index = I
            CI.DisplayName = "LUID of Sub-interface"
            CI.Switch = "subinterface="
            CI.InputControlType = InputControlTypeEnum.TextBox
            CI.ConcatenateTextValueToPrevText = True
            CI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            CI.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(I)
            .Item(I) = CI
            CI = InitializeMyCommandItem()
            I += 1 : syntaxPosition += 1
            CI.Index = I
            CI.DisplayName = "Level Of Display"
            CI.Switch = "level="
            ' Group 44 is shared with the level entries of the neighbors and route lists.
            CI.SharedValuesGroupIndex = 44
            CI.InputControlType = InputControlTypeEnum.TextAndComboBox
            ' There are two choices, at indexes 0 and 1, with Count 2 to match. The (True, True)
            ' call to IncrementComboIndex comes first, and the following calls give the entry each
            ' line writes.
            ReDim CI.ComboBoxItems.Item(1)
            CI.ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            CI.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Display one line per subinterface."
            CI.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "normal"
            CI.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Display extra information on each subinterface."
            CI.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "verbose"
            CI.ConcatenateTextValueToPrevText = True
            CI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            CI.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(I)
            .Item(I) = CI
            CI = InitializeMyCommandItem()
            I += 1 : syntaxPosition += 1
            CI.Index = I
            CI.DisplayName = "Store"
            CI.Switch = "store="
            CI.InputControlType = InputControlTypeEnum.TextAndComboBox
            ReDim CI.ComboBoxItems.Item(1)
            CI.ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            CI.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Show subinterfaces in the stack (default)"
            CI.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
            CI.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Show persistent subinterfaces"
            CI.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"
            CI.ConcatenateTextValueToPrevText = True
            CI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            CI.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(I)
            .Item(I) = CI
            ' The help entry is made with New rather than InitializeMyCommandItem and is added
            ' last, after every switch entry.
            Dim HelpCI As New MyCommandItem
            I += 1 : syntaxPosition += 1
            HelpCI.Index = I
            HelpCI.DisplayName = "Help"
            HelpCI.Switch = "/?"
            HelpCI.ExecuteOnDBLClick = True
            HelpCI.PermanentBgColor = globalHelpItemBackgroundColoR_
            HelpCI.IsHelpItem = True
            HelpCI.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(I)
            .Item(I) = HelpCI
            .Count = I + 1
        End With
        Return R
    End Function
End Module
