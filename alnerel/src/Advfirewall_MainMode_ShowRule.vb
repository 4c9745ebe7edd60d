' Builds the leaf collection of options for showing main-mode rules: name, profile and type lists,
' a verbose checkbox and a help entry. Each option is filled in a temporary item, given the next
' index and syntax position, and appended to the growing array. Unlike the parent menu, this
' collection sets ExtractDataOfSelectedItemOnly False and IsEndOfBranch True.
Option Explicit On
Option Strict On

Module Advfirewall_MainMode_ShowRule
    Function InitializeAdvfirewallMainModeShowRuleData() As MyCommandItemCollection
        InitializeAdvfirewallMainModeShowRuleData = Nothing
        InitializeAdvfirewallMainModeShowRuleData.ExtractDataOfSelectedItemOnly = False
        InitializeAdvfirewallMainModeShowRuleData.IsEndOfBranch = True
        InitializeAdvfirewallMainModeShowRuleData.CurrentlySelectedItemIndex = -1
        Dim tmpData As New MyCommandItem
        Dim icount As Integer = -1
        ' scount starts at 4 and is raised before each item, so the five items take positions 5
        ' through 9, one past the parent menu's 4. icount gives them indices 0 through 4.
        Dim scount As Integer = 4

        ' Each option starts from InitializeMyCommandItem's result rather than from the previous
        ' option's fields.
        tmpData = InitializeMyCommandItem()
        icount += 1 : scount += 1
        tmpData.Index = icount
        tmpData.DisplayName = "Name"
        tmpData.Switch = "name="
        tmpData.InputControlType = InputControlTypeEnum.ComboBox
        ' The list is sized before it is filled. Bound 0 gives one slot, matching Count = 1 and
        ' the single DisplayName/Switch pair below. All three must agree when entries change.
        ReDim tmpData.ComboBoxItems.Item(0)
        tmpData.ComboBoxItems.Count = 1
        ' The (True, True) call comes before the (False, True) calls, which write each entry's
        ' DisplayName and then its Switch; the order of the pairs sets the list order.
        IncrementComboIndex(True, True)
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "All"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "all"
        ' Name is the only required option here, and the only one with AutoQuote.
        tmpData.IsRequired = True
        tmpData.AutoQuote = True
        ' Set on each option here whose switch ends in '=': Name, Profile and Type.
        tmpData.ConcatenateTextValueToPrevText = True
        tmpData.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        tmpData.SyntaxPosition = scount
        ReDim Preserve InitializeAdvfirewallMainModeShowRuleData.Item(icount)
        InitializeAdvfirewallMainModeShowRuleData.Item(icount) = tmpData

        tmpData = InitializeMyCommandItem()
        icount += 1 : scount += 1
        tmpData.Index = icount
        tmpData.DisplayName = "Profile"
        tmpData.Switch = "profile="
        tmpData.InputControlType = InputControlTypeEnum.ComboBox
        ' Five entries: bound 4, Count 5, and five pairs below.
        ReDim tmpData.ComboBoxItems.Item(4)
        tmpData.ComboBoxItems.Count = 5
        IncrementComboIndex(True, True)
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Domain"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "domain"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Current"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "current"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Private"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "private"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Public"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "public"
        tmpData.ConcatenateTextValueToPrevText = True
        tmpData.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        tmpData.SyntaxPosition = scount
        ReDim Preserve InitializeAdvfirewallMainModeShowRuleData.Item(icount)
        InitializeAdvfirewallMainModeShowRuleData.Item(icount) = tmpData

        tmpData = InitializeMyCommandItem()
        icount += 1 : scount += 1
        tmpData.Index = icount
        tmpData.DisplayName = "Type"
        tmpData.Switch = "type="
        tmpData.InputControlType = InputControlTypeEnum.ComboBox
        ' Two entries: bound 1, Count 2.
        ReDim tmpData.ComboBoxItems.Item(1)
        tmpData.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Dynamic"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "dynamic"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Static (default)"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "static"
        tmpData.ConcatenateTextValueToPrevText = True
        tmpData.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        tmpData.SyntaxPosition = scount
        ReDim Preserve InitializeAdvfirewallMainModeShowRuleData.Item(icount)
        InitializeAdvfirewallMainModeShowRuleData.Item(icount) = tmpData

        tmpData = InitializeMyCommandItem()
        icount += 1 : scount += 1
        tmpData.Index = icount
        tmpData.DisplayName = "Verbose"
        tmpData.Switch = "verbose"
        ' Verbose has no '=' and no list, so it is a CheckBox without concatenation, and it takes
        ' group 1's colour instead of group 4's.
        tmpData.InputControlType = InputControlTypeEnum.CheckBox
        tmpData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpData.SyntaxPosition = scount
        ReDim Preserve InitializeAdvfirewallMainModeShowRuleData.Item(icount)
        InitializeAdvfirewallMainModeShowRuleData.Item(icount) = tmpData

        ' The help item is created with New rather than from InitializeMyCommandItem. It gets
        ' index 4 and position 9, last in the list.
        Dim TMPHELPITEM As New MyCommandItem
        icount += 1 : scount += 1
        TMPHELPITEM.Index = icount
        TMPHELPITEM.DisplayName = "Help"
        TMPHELPITEM.Switch = "?"
        TMPHELPITEM.ExecuteOnDBLClick = True
        TMPHELPITEM.PermanentBgColor = globalHelpItemBackgroundColoR_
        TMPHELPITEM.IsHelpItem = True
        TMPHELPITEM.SyntaxPosition = scount
        ReDim Preserve InitializeAdvfirewallMainModeShowRuleData.Item(icount)
        InitializeAdvfirewallMainModeShowRuleData.Item(icount) = TMPHELPITEM

        ' Count = 4 + 1 = 5, matching the filled slots.
        InitializeAdvfirewallMainModeShowRuleData.Count = icount + 1
    End Function
End Module
