''' <summary>
''' Builds the parameter list for showing remote access clients: one client-name field with a
''' TextAndComboBox input offering an all-clients choice, followed by a Help entry. Entries are
''' appended by growing the Item array with ReDim Preserve, and Count is set at the end. Syntax
''' positions come from the shared globalNextSyntaxPosition_, which this function advances by one
''' and leaves advanced after it returns.
''' </summary>
Module RemoteAccess_RemoteAccess_Show_Client
    Function InitializeNetshRemoteAccessRemoteAccessShowClientData() As MyCommandItemCollection
        Dim MyReturnedCommandCollection As New MyCommandItemCollection
        MyReturnedCommandCollection.ExtractDataOfSelectedItemOnly = False ' This is to specify that all commands will be extracted from this listbox, regardless of which command is currently selected.
        MyReturnedCommandCollection.IsEndOfBranch = True
        MyReturnedCommandCollection.CurrentlySelectedItemIndex = -1
        Dim MyNewUnitCommand As New MyCommandItem
        Dim LocalIndex As Integer = -1
        ' Example: with the counter at 6 on entry, it becomes 7, the name field gets 8 and Help
        ' gets 9.
        globalNextSyntaxPosition_ += 1
        Dim LocalSyntaxPosition As Integer = globalNextSyntaxPosition_
        '********************************************************************************************************************************************

        MyNewUnitCommand = InitializeMyCommandItem()
        LocalIndex += 1
        LocalSyntaxPosition += 1
        MyNewUnitCommand.index = LocalIndex
        MyNewUnitCommand.DisplayName = "Client Name"
        MyNewUnitCommand.Switch = "name="
        MyNewUnitCommand.InputControlType = InputControlTypeEnum.TextAndComboBox  ' ControlType.ComboBox
        ' (True, True) precedes the choices, and the single (False, False) result supplies the
        ' index of the one choice.
        IncrementComboIndex(True, True)
        SetComboBoxData(MyNewUnitCommand.ComboBoxItems, "All Clients", "*", IncrementComboIndex(False, False))
        MyNewUnitCommand.ConcatenateTextValueToPrevText = True
        MyNewUnitCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyNewUnitCommand.SyntaxPosition = LocalSyntaxPosition
        ' Grows the array to one slot, creating it if absent, before the name field is stored at
        ' index 0.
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
        ' Two entries are stored, indices 0 and 1, so Count becomes 1 + 1 = 2.
        MyReturnedCommandCollection.Count = LocalIndex + 1
        Return MyReturnedCommandCollection
    End Function
End Module
