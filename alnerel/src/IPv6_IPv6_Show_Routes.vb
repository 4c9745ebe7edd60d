''' <summary>
''' Fills one node of the shared command tree NetCommandsVirtualListviewTrEE_ in place, for the
''' netsh interface ipv6 show routes command. The node gets three items in slot order: a Display
''' Level combo box (normal or verbose), a Store combo box (active or persistent) and Help. Their
''' syntax positions 7, 8 and 9 follow the same order, so the switches appear in that sequence.
''' </summary>
Module IPv6_IPv6_Show_Routes

    ''' <summary>
    ''' Writes to the node reached by indexes 8, 6, 10 and 11 under parentIndeX_, the sibling
    ''' position right after the privacy node, so each collection on that path must already have
    ''' those slots.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPv6IPv6ShowRoutesData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        '
        ' Netsh Interface IPv6 Show Routes
        '
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(11).SubCommandsCollection.Count = 3
        ' Count 3 together with ReDim (3 - 1) gives slots 0 to 2, one for each item below. The
        ' ReDim drops any earlier contents of this node.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(11).SubCommandsCollection.Item(3 - 1)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(11).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(11).SubCommandsCollection.IsEndOfBranch = True
        ' -1 is below every valid slot, so nothing starts out selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(11).SubCommandsCollection.CurrentlySelectedItemIndex = -1

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(11).SubCommandsCollection.ParentName = "Netsh Interface IPv6 Show Routes"

        Dim x As New MyCommandItemCollection
        Dim y As MyCommandItem
        Dim I_ As MyCommandItem

        '
        ' Display Level
        '
        y = New MyCommandItem
        ' The first item uses slot 0 and syntax position 7.
        y.Index = 0
        y.DisplayName = "Display Level"
        y.Switch = "level="
        y.InputControlType = InputControlTypeEnum.ComboBox
        y.AutoQuote = True
        y.ConcatenateTextValueToPrevText = True
        y.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_

        '
        ' Sets the ComboBox's item index (comboItems array's index)...
        '
        y.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        ' The array created above has upper bound 1, which means two entries, so Count 2 agrees
        ' with it. Entry 0 writes normal and entry 1 writes verbose after level=.
        y.ComboBoxItems.Count = 2

        y.ComboBoxItems.Item(0).DisplayName = "Normal"
        y.ComboBoxItems.Item(0).Switch = "normal"

        y.ComboBoxItems.Item(1).DisplayName = "Verbose"
        y.ComboBoxItems.Item(1).Switch = "verbose"

        y.SyntaxPosition = 7
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(11).SubCommandsCollection.Item(0) = y

        '
        ' Store
        '
        I_ = New MyCommandItem
        ' Store is the middle item, in slot 1 and at syntax position 8.
        I_.Index = 1
        I_.DisplayName = "Store"
        I_.Switch = "store="

        I_.InputControlType = InputControlTypeEnum.ComboBox
        I_.AutoQuote = True
        I_.ConcatenateTextValueToPrevText = True
        I_.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_

        '
        ' Sets the ComboBox's item index (comboItems array's index)...
        '
        I_.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        ' The two entries supply the active and persistent values for store=.
        I_.ComboBoxItems.Count = 2

        I_.ComboBoxItems.Item(0).DisplayName = "Show information in Stack (Default)"
        I_.ComboBoxItems.Item(0).Switch = "active"

        I_.ComboBoxItems.Item(1).DisplayName = "Show Persistent Information"
        I_.ComboBoxItems.Item(1).Switch = "persistent"

        I_.SyntaxPosition = 8
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(11).SubCommandsCollection.Item(1) = I_

        '
        ' Help "?"
        '
        I_ = New MyCommandItem
        ' I_ was bound to a fresh item on the line above. Filling it therefore leaves the Store
        ' item already placed in slot 1 unchanged.
        I_.Index = 2
        I_.DisplayName = "Help"
        I_.Switch = "?"
        I_.ExecuteOnDBLClick = True
        I_.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        I_.IsHelpItem = True
        ' Position 9 puts Help after level (7) and store (8).
        I_.SyntaxPosition = 9
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(11).SubCommandsCollection.Item(2) = I_

        Return x

    End Function

End Module
