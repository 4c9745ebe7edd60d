''' <summary>
''' Builds the parameter list for setting wired profile parameters: interface, authmode, ssomode,
''' maxdelay, allowdialog, uservlan, onexenabled and onexenforced, followed by a help entry. The
''' interface entry is taken from the shared interface-name builder and then adjusted. Every other
''' parameter is built in newNetshCmd from InitializeMyCommandItem, given the next Index and syntax
''' position, and stored in a newly grown slot. Authmode and ssomode get their own choices through
''' SetComboBoxData, with IncrementComboIndex supplying each index, while the four yes/no parameters
''' take yesNoCombO_. This code sets IsRequired on none of the entries.
''' </summary>
Friend Module LAN_Set_ProfileParameter

    Public Function InitializeNetshLANSetProfileParameterData() As MyCommandItemCollection

        Dim myItem As New MyCommandItemCollection

        myItem.ExtractDataOfSelectedItemOnly = False
        myItem.IsEndOfBranch = True
        myItem.CurrentlySelectedItemIndex = -1

        Dim newNetshCmd As New MyCommandItem


        Dim myCounter As Integer = -1
        ' Incremented before each entry: interface gets 6, authmode 7, ssomode 8, maxdelay 9,
        ' allowdialog 10, uservlan 11, onexenabled 12, onexenforced 13 and help 14.
        Dim syntaxPosition As Integer = 5

        myCounter += 1
        syntaxPosition += 1
        ReDim Preserve myItem.Item(myCounter)
        ' Interface comes first here but third in the EAP user data list. Its Index,
        ' SyntaxPosition and Switch are set after this assignment because the assignment replaces
        ' the whole slot.
        myItem.Item(myCounter) = _Netsh_InterfaceName_Shared_Switch.InitializeNesthInterfaceNameSharedSwitchData

        myItem.Item(myCounter).Index = myCounter
        myItem.Item(myCounter).SyntaxPosition = syntaxPosition
        myItem.Item(myCounter).Switch = "interface="

        ' ===================== authmode ===================================
        newNetshCmd = InitializeMyCommandItem()
        myCounter += 1
        syntaxPosition += 1
        newNetshCmd.Index = myCounter
        newNetshCmd.DisplayName = "authentication mode"
        newNetshCmd.Switch = "authmode="
        newNetshCmd.InputControlType = InputControlTypeEnum.ComboBox
        newNetshCmd.AutoQuote = True
        ' Called once with (True, True) before any choice is added. Each SetComboBoxData call then
        ' takes IncrementComboIndex(False, False) as the index for its choice, so the four choices
        ' are placed by successive calls in the order listed.
        IncrementComboIndex(True, True)
        ' Each choice pairs a display label with the netsh value, for example Machine or user maps
        ' to machineoruser.
        SetComboBoxData(newNetshCmd.ComboBoxItems, "Machine or user", "machineoruser", _
         IncrementComboIndex(False, False))
        SetComboBoxData(newNetshCmd.ComboBoxItems, "Machine only", "machineonly", _
         IncrementComboIndex(False, False))
        SetComboBoxData(newNetshCmd.ComboBoxItems, "User only", "useronly", _
         IncrementComboIndex(False, False))
        SetComboBoxData(newNetshCmd.ComboBoxItems, "Guest", "guest", _
         IncrementComboIndex(False, False))
        newNetshCmd.ConcatenateTextValueToPrevText = True
        newNetshCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newNetshCmd.SyntaxPosition = syntaxPosition
        ReDim Preserve myItem.Item(myCounter)
        ' Each finished entry is assigned into the slot that ReDim Preserve has just added, and
        ' the earlier slots are kept.
        myItem.Item(myCounter) = newNetshCmd

        ' ===================== ssomode ===================================
        newNetshCmd = InitializeMyCommandItem()
        myCounter += 1
        syntaxPosition += 1
        newNetshCmd.Index = myCounter
        newNetshCmd.DisplayName = "Single sign on mode"
        newNetshCmd.Switch = "ssomode="
        newNetshCmd.InputControlType = InputControlTypeEnum.ComboBox
        newNetshCmd.AutoQuote = True
        ' Same pattern as authmode, with three choices: prelogon, postlogon and none.
        IncrementComboIndex(True, True)
        SetComboBoxData(newNetshCmd.ComboBoxItems, "Pre-logon", "prelogon", _
         IncrementComboIndex(False, False))
        SetComboBoxData(newNetshCmd.ComboBoxItems, "Post-logon", "postlogon", _
         IncrementComboIndex(False, False))
        SetComboBoxData(newNetshCmd.ComboBoxItems, "None", "none", _
         IncrementComboIndex(False, False))
        newNetshCmd.ConcatenateTextValueToPrevText = True
        newNetshCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newNetshCmd.SyntaxPosition = syntaxPosition
        ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter) = newNetshCmd

        ' ===================== maxdelay ===================================
        newNetshCmd = InitializeMyCommandItem()
        myCounter += 1
        syntaxPosition += 1
        newNetshCmd.Index = myCounter
        newNetshCmd.DisplayName = "single sign on timeout"
        ' Maxdelay is a free text box rather than a combo. AutoQuote is set on it as on the two
        ' custom combos, while the yes/no combos leave AutoQuote unset.
        newNetshCmd.Switch = "maxdelay="
        newNetshCmd.InputControlType = InputControlTypeEnum.TextBox
        newNetshCmd.AutoQuote = True
        newNetshCmd.ConcatenateTextValueToPrevText = True
        newNetshCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newNetshCmd.SyntaxPosition = syntaxPosition
        ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter) = newNetshCmd

        ' ===================== allowdialog ===================================
        newNetshCmd = InitializeMyCommandItem()
        myCounter += 1
        syntaxPosition += 1
        newNetshCmd.Index = myCounter
        newNetshCmd.DisplayName = "allow pre-logon dialog"
        newNetshCmd.Switch = "allowdialog="
        newNetshCmd.InputControlType = InputControlTypeEnum.ComboBox
        ' Allowdialog, uservlan, onexenabled and onexenforced all share yesNoCombO_ instead of
        ' building their own choices.
        newNetshCmd.ComboBoxItems = yesNoCombO_
        newNetshCmd.ConcatenateTextValueToPrevText = True
        newNetshCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newNetshCmd.SyntaxPosition = syntaxPosition
        ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter) = newNetshCmd

        ' ===================== uservlan ===================================
        newNetshCmd = InitializeMyCommandItem()
        myCounter += 1
        syntaxPosition += 1
        newNetshCmd.Index = myCounter
        newNetshCmd.DisplayName = "user VLAN"
        newNetshCmd.Switch = "uservlan="
        newNetshCmd.InputControlType = InputControlTypeEnum.ComboBox
        newNetshCmd.ComboBoxItems = yesNoCombO_
        newNetshCmd.ConcatenateTextValueToPrevText = True
        newNetshCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newNetshCmd.SyntaxPosition = syntaxPosition
        ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter) = newNetshCmd

        ' ===================== onexenabled ===================================
        newNetshCmd = InitializeMyCommandItem()
        myCounter += 1
        syntaxPosition += 1
        newNetshCmd.Index = myCounter
        newNetshCmd.DisplayName = "enable OneX authentication"
        newNetshCmd.Switch = "onexenabled="
        newNetshCmd.InputControlType = InputControlTypeEnum.ComboBox
        newNetshCmd.ComboBoxItems = yesNoCombO_
        newNetshCmd.ConcatenateTextValueToPrevText = True
        newNetshCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newNetshCmd.SyntaxPosition = syntaxPosition
        ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter) = newNetshCmd

        ' ===================== onexenforced ===================================
        newNetshCmd = InitializeMyCommandItem()
        myCounter += 1
        syntaxPosition += 1
        newNetshCmd.Index = myCounter
        newNetshCmd.DisplayName = "enforce OneX authentication"
        newNetshCmd.Switch = "onexenforced="
        newNetshCmd.InputControlType = InputControlTypeEnum.ComboBox
        newNetshCmd.ComboBoxItems = yesNoCombO_
        newNetshCmd.ConcatenateTextValueToPrevText = True
        newNetshCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newNetshCmd.SyntaxPosition = syntaxPosition
        ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter) = newNetshCmd


        ' ================================== "Help" Item =================================
        ' =============================== newNetshCmd follows ============================
        Dim HelpItem As New MyCommandItem
        ' The help entry is built from a bare New MyCommandItem, skipping InitializeMyCommandItem,
        ' and takes the last slot with the ? switch.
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

        ' Count was set just above to 9, from a final counter of 8.
        Return myItem
    End Function

End Module
