''' <summary>
''' Builds the parameter list for setting EAP user data on a wired interface: filename, allusers and
''' interface, followed by a help entry. The list is marked as the end of its branch and does not
''' limit extraction to the selected item. Filename and allusers are each built in the local
''' newNetshCmd, given the next counter value as Index and the next syntax position, then stored in
''' a newly grown slot. The interface entry comes from the shared interface-name builder instead,
''' and its fields are overridden after it is stored.
''' </summary>
Friend Module LAN_Set_EAPUserData

    Public Function InitializeNetshLANSetEAPUserDataData() As MyCommandItemCollection

        Dim myItem As New MyCommandItemCollection

        myItem.ExtractDataOfSelectedItemOnly = False
        myItem.IsEndOfBranch = True
        myItem.CurrentlySelectedItemIndex = -1

        Dim newNetshCmd As New MyCommandItem


        Dim myCounter As Integer = -1
        ' Starts at 5 and is incremented before each entry, so filename is at 6, allusers at 7,
        ' interface at 8 and help at 9.
        Dim syntaxPosition As Integer = 5

        ' ===================== filename ===================================
        newNetshCmd = InitializeMyCommandItem()
        myCounter += 1
        syntaxPosition += 1
        newNetshCmd.Index = myCounter
        newNetshCmd.DisplayName = "File name"
        newNetshCmd.Switch = "filename="
        newNetshCmd.InputControlType = InputControlTypeEnum.TextBox
        newNetshCmd.BrowseDialogType = BrowseDialogTypeStruct.FileOpen

        newNetshCmd.IsRequired = True     'If netsh command is not available then this field thinks the field is not active
        newNetshCmd.AutoQuote = True
        newNetshCmd.ConcatenateTextValueToPrevText = True
        newNetshCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newNetshCmd.SyntaxPosition = syntaxPosition
        ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter) = newNetshCmd

        ' ===================== allusers ===================================
        newNetshCmd = InitializeMyCommandItem()
        myCounter += 1
        syntaxPosition += 1
        newNetshCmd.Index = myCounter
        newNetshCmd.DisplayName = "all users"
        newNetshCmd.Switch = "allusers="
        newNetshCmd.InputControlType = InputControlTypeEnum.ComboBox
        newNetshCmd.IsRequired = True     'If netsh command is not available then this field thinks the field is not active
        newNetshCmd.ComboBoxItems = yesNoCombO_
        newNetshCmd.ConcatenateTextValueToPrevText = True
        newNetshCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        newNetshCmd.SyntaxPosition = syntaxPosition
        ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter) = newNetshCmd

        myCounter += 1
        syntaxPosition += 1
        ReDim Preserve myItem.Item(myCounter)
        ' The whole slot is replaced by the shared interface item. Index, SyntaxPosition and
        ' Switch must therefore be set after this assignment, or they would be overwritten.
        myItem.Item(myCounter) = _Netsh_InterfaceName_Shared_Switch.InitializeNesthInterfaceNameSharedSwitchData

        myItem.Item(myCounter).Index = myCounter
        myItem.Item(myCounter).SyntaxPosition = syntaxPosition
        myItem.Item(myCounter).Switch = "interface="

        ' ================================== "Help" Item =================================
        ' =============================== newNetshCmd follows ============================
        Dim HelpItem As New MyCommandItem
        ' The help entry starts from a bare New MyCommandItem rather than InitializeMyCommandItem.
        ' It is marked IsHelpItem with the ? switch and takes the last slot.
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
