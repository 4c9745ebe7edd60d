Option Explicit On 
Option Compare Binary

Module Netsh_Interface_IP_Show_Route
    Public Function InitializeNetshInterfaceIPShowRouteData() As MyCommandItemCollection
        Dim R As New MyCommandItemCollection
        With R
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim CI As New MyCommandItem
            Dim I As Integer = -1
            Dim syntaxPosition As Integer = 5
            ' Unlike the neighbors and sub-interfaces lists, this one has no interface entry, so
            ' level is the first entry, at index 0 and position 6.
            CI = InitializeMyCommandItem()
            I += 1 : syntaxPosition += 1
            CI.Index = I
            CI.DisplayName = "Level Of Display"
            CI.Switch = "level="
            ' This uses the same group number, 44, as the level entries in the neighbors and
            ' sub-interfaces lists, though its two choices carry different text.
            CI.SharedValuesGroupIndex = 44
            CI.InputControlType = InputControlTypeEnum.TextAndComboBox
            ' There are two combo choices, at indexes 0 and 1. The (True, True) call to
            ' IncrementComboIndex comes before the calls that pick the entry each line writes.
            ReDim CI.ComboBoxItems.Item(1)
            CI.ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            CI.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Display normal routes only"
            CI.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "normal"
            CI.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Also display routes used for loopback"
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
            CI.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Show compartments in the stack (default)"
            CI.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
            CI.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Show persistent compartments"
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
