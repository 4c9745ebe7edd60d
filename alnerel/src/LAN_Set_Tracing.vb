''' <summary>
''' Builds the parameter list for setting wired LAN tracing: one required mode combo with yes, no
''' and persistent choices, followed by a help entry. Unlike the other combos in these lists, its
''' choices are written directly into a ComboBoxItems array sized here. The index for each write
''' comes from IncrementComboIndex.
''' </summary>
Friend Module LAN_Set_Tracing

    Public Function InitializeNetshLANSetTracingData() As MyCommandItemCollection

        Dim myItem As New MyCommandItemCollection

        myItem.ExtractDataOfSelectedItemOnly = False
        myItem.IsEndOfBranch = True
        myItem.CurrentlySelectedItemIndex = -1

        Dim newNetshCmd As New MyCommandItem


        Dim myCounter As Integer = -1
        ' Incremented before each entry, so mode sits at 6 and help at 7.
        Dim syntaxPosition As Integer = 5

        ' ===================== Mode ===================================
        newNetshCmd = InitializeMyCommandItem()
        myCounter += 1
        syntaxPosition += 1
        newNetshCmd.Index = myCounter
        newNetshCmd.DisplayName = "Mode"
        newNetshCmd.Switch = "mode="
        newNetshCmd.InputControlType = InputControlTypeEnum.ComboBox
        newNetshCmd.IsRequired = True    'If netsh command is not available then this field thinks the field is not active

        ' Three slots (upper bound 2), with Count set to 3 to match; adding a choice means
        ' enlarging both.
        newNetshCmd.ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
        newNetshCmd.ComboBoxItems.Count = 3

        IncrementComboIndex(True, True)
        ' The DisplayName and Switch of each choice are written through two separate
        ' IncrementComboIndex(False, True) calls. They land in the same slot only if each pair of
        ' calls yields the same index, and that index must fall within 0 to 2.
        newNetshCmd.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Yes"
        newNetshCmd.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "yes"

        newNetshCmd.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "No"
        newNetshCmd.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "no"

        newNetshCmd.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Persistent"
        newNetshCmd.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"

        newNetshCmd.ConcatenateTextValueToPrevText = True
        newNetshCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newNetshCmd.SyntaxPosition = syntaxPosition
        ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter) = newNetshCmd


        ' ================================== "Help" Item =================================
        ' =============================== newNetshCmd follows ============================
        Dim HelpItem As New MyCommandItem
        ' The help entry starts from a bare New MyCommandItem and is placed last with the ?
        ' switch.
        newNetshCmd = HelpItem
        myCounter += 1
        syntaxPosition += 1

        newNetshCmd.Index = myCounter
        newNetshCmd.DisplayName = "Help"

        newNetshCmd.Switch = "?"
        newNetshCmd.ExecuteOnDBLClick = True
        newNetshCmd.PermanentBgColor = globalHelpItemBackgroundColoR_
        newNetshCmd.IsHelpItem = True
        newNetshCmd.SyntaxPosition = syntaxPosition
        ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter) = newNetshCmd
        ' ================================== "Help" Item =================================
        ' =============================== newNetshCmd precedes ============================

        myItem.Count = myCounter + 1

        Return myItem
    End Function

End Module
