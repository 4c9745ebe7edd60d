''' <summary>
''' Builds the parameter list for setting the router and Remote Access Server type: three required
''' keyword=value fields, each with a TextAndComboBox input offering fixed choices, followed by a
''' Help entry. Entries are appended one at a time by growing the Item array with ReDim Preserve,
''' and Count is set only at the end from the last index used. Syntax positions come from the shared
''' globalNextSyntaxPosition_, which this function advances by one on entry and leaves advanced. A
''' caller that needs a fixed base must reset it first, as the Set menu does.
''' </summary>
Module RemoteAccess_RemoteAccess_Set_Type
    Function InitializeNetshRemoteAccessRemoteAccessSetTypeData() As MyCommandItemCollection
        Dim MyReturnedCommandCollection As New MyCommandItemCollection
        Dim MyNewUnitCommand As New MyCommandItem
        ' False: every field in this list is extracted, not only the selected one, so the IPv4,
        ' IPv6 and server types all go into the command together.
        MyReturnedCommandCollection.ExtractDataOfSelectedItemOnly = False
        ' Marks this as a leaf list; none of its entries is given a SubCommandsCollection.
        MyReturnedCommandCollection.IsEndOfBranch = True
        MyReturnedCommandCollection.CurrentlySelectedItemIndex = -1
        ' LocalIndex starts at -1 and is incremented before each entry is stored, so the first
        ' entry lands at index 0 and, after Help, it holds the last index used.
        Dim LocalIndex As Integer = -1
        ' This increment outlives the call: a counter entered at 6 becomes 7 and is still 7 after
        ' return.
        globalNextSyntaxPosition_ += 1
        ' LocalSyntaxPosition is also raised before each use, so with the counter at 7 the fields
        ' get 8, 9 and 10 and Help gets 11; 7 itself is never assigned.
        Dim LocalSyntaxPosition As Integer = globalNextSyntaxPosition_
        '********************************************************************************************************************************************

        MyNewUnitCommand = InitializeMyCommandItem()
        LocalIndex += 1
        LocalSyntaxPosition += 1
        MyNewUnitCommand.index = LocalIndex
        MyNewUnitCommand.DisplayName = "IPv4 Router Type"
        MyNewUnitCommand.Switch = "ipv4rtrtype="
        MyNewUnitCommand.InputControlType = InputControlTypeEnum.TextAndComboBox
        MyNewUnitCommand.IsRequired = True
        ' Called with (True, True) before each field's choices and with (False, False) once per
        ' choice; each (False, False) result is passed in as that choice's index and is evaluated
        ' before SetComboBoxData runs.
        IncrementComboIndex(True, True)
        SetComboBoxData(MyNewUnitCommand.ComboBoxItems, "Computer is a LAN-only router and does not require Demand Dial/VPN connections", "lanonly", IncrementComboIndex(False, False))
        SetComboBoxData(MyNewUnitCommand.ComboBoxItems, "Computer is a LAN and Demand Dial router and supports VPN connections", "lananddd", IncrementComboIndex(False, False))
        SetComboBoxData(MyNewUnitCommand.ComboBoxItems, "Computer is not enabled as a IPv4 router", "none", IncrementComboIndex(False, False))
        MyNewUnitCommand.ConcatenateTextValueToPrevText = True
        MyNewUnitCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyNewUnitCommand.SyntaxPosition = LocalSyntaxPosition

        ' ReDim Preserve grows the array to LocalIndex + 1 slots while keeping earlier entries,
        ' and it works whether or not the array exists yet; the store must come after it, since
        ' slot LocalIndex did not exist before.
        ReDim Preserve MyReturnedCommandCollection.Item(LocalIndex)
        MyReturnedCommandCollection.Item(LocalIndex) = MyNewUnitCommand
        '********************************************************************************************************************************************

        MyNewUnitCommand = InitializeMyCommandItem()
        LocalIndex += 1
        LocalSyntaxPosition += 1
        MyNewUnitCommand.index = LocalIndex
        MyNewUnitCommand.DisplayName = "IPv6 Router Type"
        MyNewUnitCommand.Switch = "ipv6rtrtype="
        MyNewUnitCommand.InputControlType = InputControlTypeEnum.TextAndComboBox
        MyNewUnitCommand.IsRequired = True
        IncrementComboIndex(True, True)
        SetComboBoxData(MyNewUnitCommand.ComboBoxItems, "Computer is a LAN-only router and does not require Demand Dial/VPN connections", "lanonly", IncrementComboIndex(False, False))
        SetComboBoxData(MyNewUnitCommand.ComboBoxItems, "Computer is a LAN and Demand Dial router and supports VPN connections", "lananddd", IncrementComboIndex(False, False))
        SetComboBoxData(MyNewUnitCommand.ComboBoxItems, "Computer is not enabled as a IPv6 router", "none", IncrementComboIndex(False, False))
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
        MyNewUnitCommand.DisplayName = "Remote Access Server Type"
        MyNewUnitCommand.Switch = "rastype="
        MyNewUnitCommand.InputControlType = InputControlTypeEnum.TextAndComboBox
        MyNewUnitCommand.IsRequired = True
        ' Each field repeats the (True, True) call before its own choices, so every field's choice
        ' list gets its own index setup.
        IncrementComboIndex(True, True)
        SetComboBoxData(MyNewUnitCommand.ComboBoxItems, "IPv4", "ipv4", IncrementComboIndex(False, False))
        SetComboBoxData(MyNewUnitCommand.ComboBoxItems, "IPv6", "ipv6", IncrementComboIndex(False, False))
        SetComboBoxData(MyNewUnitCommand.ComboBoxItems, "Both IPv4 and IPv6", "both", IncrementComboIndex(False, False))
        SetComboBoxData(MyNewUnitCommand.ComboBoxItems, "Not configured as a Remote Access Server", "none", IncrementComboIndex(False, False))
        MyNewUnitCommand.ConcatenateTextValueToPrevText = True
        MyNewUnitCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyNewUnitCommand.SyntaxPosition = LocalSyntaxPosition

        ReDim Preserve MyReturnedCommandCollection.Item(LocalIndex)
        MyReturnedCommandCollection.Item(LocalIndex) = MyNewUnitCommand

        ' Help is built with New rather than through InitializeMyCommandItem and gets no
        ' InputControlType or IsRequired, only the next index (3) and position (11 when the
        ' counter was 7).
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
        ' Count is derived from the final index, 3 + 1 = 4, so it always matches the slots created
        ' by the ReDim Preserve steps.
        MyReturnedCommandCollection.Count = LocalIndex + 1
        Return MyReturnedCommandCollection
    End Function
End Module
