Option Explicit On 
Option Compare Binary

Module Netsh_Interface_IP_Show_Neighbors
    Public Function InitializeNetshInterfaceIPShowNeighborsData() As MyCommandItemCollection
        Dim R As New MyCommandItemCollection
        With R
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim CI As New MyCommandItem
            Dim I As Integer = -1
            Dim syntaxPosition As Integer = 5
            ' CI is reset from InitializeMyCommandItem before each entry, so fields set for the
            ' previous entry, such as SharedValuesGroupIndex or the combo choices, do not carry
            ' into the next one.
            CI = InitializeMyCommandItem()
            I += 1 : syntaxPosition += 1
            CI.Index = I
            CI.DisplayName = "Interface Name"
            CI.Switch = "interface="
            ' The sub-interfaces list gives its interface-name entry the same group number, 43.
            CI.SharedValuesGroupIndex = 43
            CI.InputControlType = InputControlTypeEnum.TextBox
            CI.BrowseDialogType = BrowseDialogTypeStruct.NicName
            ' Here the interface is optional, as in the subinterfaces command.
            CI.IsRequired = False
            CI.AutoQuote = True
            CI.ConcatenateTextValueToPrevText = True
            CI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            CI.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(I)
            .Item(I) = CI
            CI = InitializeMyCommandItem()
            I += 1 : syntaxPosition += 1
            CI.Index = I
            CI.DisplayName = "Address Of Neighbor"
            CI.Switch = "address="
            CI.InputControlType = InputControlTypeEnum.TextBox
            CI.ConcatenateTextValueToPrevText = True
            CI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            CI.SyntaxPosition = syntaxPosition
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
            ' Group 44 is also used by the level entries of the route and sub-interfaces lists.
            CI.SharedValuesGroupIndex = 44
            CI.InputControlType = InputControlTypeEnum.TextAndComboBox
            ' ComboBoxItems is sized to indexes 0 and 1, and Count is set to 2 to match the two
            ' choices. The entry each following line writes is given by IncrementComboIndex, which
            ' is first called with (True, True).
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
            ' The store entry repeats the two-choice setup of the level entry above, with its own
            ' reset combo list because CI was freshly initialized.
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
