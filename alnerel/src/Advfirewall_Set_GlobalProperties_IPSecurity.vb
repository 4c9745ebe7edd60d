''' <summary>
''' Builds the leaf list of IP security global settings, each a combo box of labelled choices paired
''' with a switch value. Unlike the branch lists above it, this collection is marked as the end of a
''' branch and does not restrict extraction to the selected item. Each setting starts from the item
''' returned by Functions.InitializeMyCommandItem, is filled in, and is stored in the next array
''' slot. SyntaxPosition steps up by one per setting, from 6 to 11. Combo choices are addressed
''' through Declarations.IncrementComboIndex, which is called with True before each setting's
''' choices are written.
''' </summary>
Module Advfirewall_Set_GlobalProperties_IPSecurity
    Public Function InitializeAdvfirewallSetGlobalPropertiesIPSecurityData() As MyCommandItemCollection
        Dim ParentList As New MyCommandItemCollection
        ParentList.ExtractDataOfSelectedItemOnly = False
        ParentList.IsEndOfBranch = True
        ParentList.CurrentlySelectedItemIndex = -1
        Dim NewCmd As New MyCommandItem
        Dim ItemIndex As Int32 = -1
        ' Starts at the parent's position 5 and is raised before each setting, so the six settings
        ' take positions 6 through 11 in the order they are written.
        Dim Position As Int32 = 5

        ' Each setting begins from the value returned here, which replaces both the item made in
        ' the declaration and the one filled for the previous setting.
        NewCmd = Functions.InitializeMyCommandItem()
        ItemIndex += 1
        Position += 1
        NewCmd.Index = ItemIndex
        NewCmd.DisplayName = "Strong Certificate Revocation List Check"
        NewCmd.Switch = "strongcrlcheck"
        NewCmd.ExclusiveToAll = True
            NewCmd.InputControlType = InputControlTypeEnum.ComboBox
            ' The array bound is one less than Count: bound 2 holds the three choices below. Both
            ' numbers must change together whenever a choice is added or removed.
            ReDim NewCmd.ComboBoxItems.Item(2)
            NewCmd.ComboBoxItems.Count = 3
            ' This call is made with True before any choice is written. Each choice below is then
            ' written as a DisplayName line directly followed by its Switch line, so keep each
            ' pair together and in this order when editing.
            Declarations.IncrementComboIndex(True, True)
            ' The Switch written right after each label is the value text for that choice; these
            ' three labels pair with "1", "0" and "2".
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Fail if certificate is revoked (default)"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "1"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Disable"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "0"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Fail on any error"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "2"
            ' Every setting in this list uses the same group background color.
            NewCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            NewCmd.SyntaxPosition = Position
            ' Grows the list by one slot, keeping earlier settings, and stores the finished item
            ' at the slot that matches its Index.
            ReDim Preserve ParentList.Item(ItemIndex)
            ParentList.Item(ItemIndex) = NewCmd

            NewCmd = Functions.InitializeMyCommandItem()
            ItemIndex += 1
            Position += 1
            NewCmd.Index = ItemIndex
            NewCmd.DisplayName = "Security Association Idle Time (Minutes)"
            NewCmd.Switch = "saidletimemin"
            NewCmd.ExclusiveToAll = True
            NewCmd.InputControlType = InputControlTypeEnum.ComboBox
            ' Bound 0 means a single slot, which matches Count 1 and the one "Not Configured"
            ' choice.
            ReDim NewCmd.ComboBoxItems.Item(0)
            NewCmd.ComboBoxItems.Count = 1
            Declarations.IncrementComboIndex(True, True)
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Not Configured"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "notconfigured"
            NewCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            NewCmd.SyntaxPosition = Position
            ReDim Preserve ParentList.Item(ItemIndex)
            ParentList.Item(ItemIndex) = NewCmd

            NewCmd = Functions.InitializeMyCommandItem()
            ItemIndex += 1
            Position += 1
            NewCmd.Index = ItemIndex
            NewCmd.DisplayName = "Default Exemptions"
            NewCmd.Switch = "defaultexemptions"
            NewCmd.ExclusiveToAll = True
            NewCmd.InputControlType = InputControlTypeEnum.ComboBox
            ReDim NewCmd.ComboBoxItems.Item(2)
            NewCmd.ComboBoxItems.Count = 3
            Declarations.IncrementComboIndex(True, True)
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Neighbor Discovery (Default)"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "neighbordiscovery"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "None"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "none"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Not Configured"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "notconfigured"
            NewCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            NewCmd.SyntaxPosition = Position
            ReDim Preserve ParentList.Item(ItemIndex)
            ParentList.Item(ItemIndex) = NewCmd

            NewCmd = Functions.InitializeMyCommandItem()
            ItemIndex += 1
            Position += 1
            NewCmd.Index = ItemIndex
            NewCmd.DisplayName = "IPSec Through Network Address Translator"
            NewCmd.Switch = "ipsecthroughnat"
            NewCmd.ExclusiveToAll = True
            NewCmd.InputControlType = InputControlTypeEnum.ComboBox
            ' Bound 3 gives four slots for the four choices, which matches Count 4.
            ReDim NewCmd.ComboBoxItems.Item(3)
            NewCmd.ComboBoxItems.Count = 4
            Declarations.IncrementComboIndex(True, True)
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Server Behind Network Address Translator"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "serverbehindnat"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Server and client behind Network Address Translator"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "serverandclientbehindnat"
            ' Here the default marker is part of the label text and sits on the third choice, not
            ' the first.
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Never (Default)"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "never"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Not Configured"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "notconfigured"
            NewCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            NewCmd.SyntaxPosition = Position
            ReDim Preserve ParentList.Item(ItemIndex)
            ParentList.Item(ItemIndex) = NewCmd

            NewCmd = Functions.InitializeMyCommandItem()
            ItemIndex += 1
            Position += 1
            NewCmd.Index = ItemIndex
            NewCmd.DisplayName = "Authz computer group"
            NewCmd.Switch = "authzcomputergrp"
            NewCmd.ExclusiveToAll = True
            NewCmd.InputControlType = InputControlTypeEnum.ComboBox
            ' Bound 1 with Count 2, because both authorization group settings offer only "None"
            ' and "Not Configured".
            ReDim NewCmd.ComboBoxItems.Item(1)
            NewCmd.ComboBoxItems.Count = 2
            Declarations.IncrementComboIndex(True, True)
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "None"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "none"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Not Configured"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "notconfigured"
            NewCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            NewCmd.SyntaxPosition = Position
            ReDim Preserve ParentList.Item(ItemIndex)
            ParentList.Item(ItemIndex) = NewCmd

            NewCmd = Functions.InitializeMyCommandItem()
            ItemIndex += 1
            Position += 1
            NewCmd.Index = ItemIndex
            NewCmd.DisplayName = "Authz user group"
            NewCmd.Switch = "authzusergrp"
            NewCmd.ExclusiveToAll = True
            NewCmd.InputControlType = InputControlTypeEnum.ComboBox
            ReDim NewCmd.ComboBoxItems.Item(1)
            NewCmd.ComboBoxItems.Count = 2
            Declarations.IncrementComboIndex(True, True)
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "None"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "none"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Not Configured"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "notconfigured"
            NewCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            NewCmd.SyntaxPosition = Position
            ReDim Preserve ParentList.Item(ItemIndex)
            ParentList.Item(ItemIndex) = NewCmd

            ' Six settings end at index 5, so Count is 6, and SyntaxPosition has reached 11 by the
            ' last one.
            ParentList.Count = ItemIndex + 1
            Return ParentList
    End Function
End Module
