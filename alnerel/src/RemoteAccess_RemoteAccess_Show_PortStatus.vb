''' <summary>
''' Builds the parameter list for showing the status of RAS ports: a free-text port name, a state
''' filter whose combo box lists seven port states, and a Help entry. Entries are appended with
''' ReDim Preserve and Count is set at the end from the last index. Syntax positions come from
''' globalNextSyntaxPosition_ after this function advances it by one, and the caller still sees the
''' advanced value after return. Neither data field is marked IsRequired.
''' </summary>
Module RemoteAccess_RemoteAccess_Show_PortStatus
    Function InitializeNetshRemoteAccessRemoteAccessShowPortStatusData() As MyCommandItemCollection
        Dim MyReturnedCommandCollection As New MyCommandItemCollection
        MyReturnedCommandCollection.ExtractDataOfSelectedItemOnly = False ' This is to specify that all commands will be extracted from this listbox, regardless of which command is currently selected.
        MyReturnedCommandCollection.IsEndOfBranch = True
        MyReturnedCommandCollection.CurrentlySelectedItemIndex = -1
        Dim MyNewUnitCommand As New MyCommandItem
        Dim LocalIndex As Integer = -1
        ' With the counter at 6 on entry: counter 7, port name 8, state filter 9, Help 10.
        globalNextSyntaxPosition_ += 1
        Dim LocalSyntaxPosition As Integer = globalNextSyntaxPosition_
        '********************************************************************************************************************************************

        MyNewUnitCommand = InitializeMyCommandItem()
        LocalIndex += 1
        LocalSyntaxPosition += 1
        MyNewUnitCommand.index = LocalIndex
        MyNewUnitCommand.DisplayName = "Port Name"
        MyNewUnitCommand.Switch = "name="
        ' A plain TextBox with no preset choices, so no combo index setup precedes it.
        MyNewUnitCommand.InputControlType = InputControlTypeEnum.TextBox  ' ControlType.TextBox
        MyNewUnitCommand.ConcatenateTextValueToPrevText = True
        MyNewUnitCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyNewUnitCommand.SyntaxPosition = LocalSyntaxPosition
        ReDim Preserve MyReturnedCommandCollection.Item(LocalIndex)
        MyReturnedCommandCollection.Item(LocalIndex) = MyNewUnitCommand
        '********************************************************************************************************************************************

        MyNewUnitCommand = InitializeMyCommandItem()
        LocalIndex += 1
        LocalSyntaxPosition += 1
        MyNewUnitCommand.index = LocalIndex
        MyNewUnitCommand.DisplayName = "Display Ports In This State"
        MyNewUnitCommand.Switch = "state="
        MyNewUnitCommand.InputControlType = InputControlTypeEnum.TextAndComboBox  ' ControlType.ComboBox
        ' (True, True) comes before the first state, then one (False, False) call per choice, made
        ' in the listed order, supplies each choice's index.
        IncrementComboIndex(True, True)
        SetComboBoxData(MyNewUnitCommand.ComboBoxItems, "Non operational ports", "nonoperational", IncrementComboIndex(False, False))
        SetComboBoxData(MyNewUnitCommand.ComboBoxItems, "Disconnected ports", "disconnected", IncrementComboIndex(False, False))
        SetComboBoxData(MyNewUnitCommand.ComboBoxItems, "Ports calling back", "callingback", IncrementComboIndex(False, False))
        SetComboBoxData(MyNewUnitCommand.ComboBoxItems, "Ports listening", "listening", IncrementComboIndex(False, False))
        SetComboBoxData(MyNewUnitCommand.ComboBoxItems, "Ports authenticating", "authenticating", IncrementComboIndex(False, False))
        SetComboBoxData(MyNewUnitCommand.ComboBoxItems, "Authenticated and connected ports", "connected", IncrementComboIndex(False, False))
        SetComboBoxData(MyNewUnitCommand.ComboBoxItems, "Ports initializing", "initializing", IncrementComboIndex(False, False))
        MyNewUnitCommand.ConcatenateTextValueToPrevText = True
        MyNewUnitCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyNewUnitCommand.SyntaxPosition = LocalSyntaxPosition
        ' Grows the array to two slots, keeping the port name at index 0.
        ReDim Preserve MyReturnedCommandCollection.Item(LocalIndex)
        MyReturnedCommandCollection.Item(LocalIndex) = MyNewUnitCommand
        '********************************************************************************************************************************************
        Dim FinalCommand As New MyCommandItem
        LocalIndex += 1
        LocalSyntaxPosition += 1
        With FinalCommand
            .index = LocalIndex
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = LocalSyntaxPosition
        End With
        ReDim Preserve MyReturnedCommandCollection.Item(LocalIndex)
        MyReturnedCommandCollection.Item(LocalIndex) = FinalCommand
        ' Three entries, indices 0 to 2, so Count is 3.
        MyReturnedCommandCollection.Count = LocalIndex + 1
        Return MyReturnedCommandCollection
    End Function
End Module
