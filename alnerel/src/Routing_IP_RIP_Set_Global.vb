''' <summary>
''' Builds the option list for RIP set global and holds the shared constants the other RIP builders
''' use. The options are a logging level and a peer mode, each picked from a combo box, and a
''' required minimum trigger time typed as text. A help entry follows. The four items fill a leaf
''' collection at positions 7 to 10, and each combo list is built inside temp_item1 before that item
''' is stored.
''' </summary>
Friend Module Routing_IP_RIP_Set_Global
    ''' <summary>
    ''' Shared by the RIP delete, dump and set builders: the first option sits at position 7
    ''' (item index + SyntaxModifier), and help is "/?" like the other RIP leaves.
    ''' </summary>
    Public Const SyntaxModifier As Integer = 7
    ''' <summary>
    ''' Public members of a Module can be referred to without qualification, which is how the other
    ''' builders use these. Changing a value here changes the help entry of every leaf that reads
    ''' it.
    ''' </summary>
    Public Const HelpItemDisplayName As String = "Help"
    Public Const HelpItemSwitch As String = "/?"
    Public Function InitializeNetshRoutingIPRIPSetGlobalData() As MyCommandItemCollection

        With InitializeNetshRoutingIPRIPSetGlobalData
            .Count = 4
            ' Count 4 gives ReDim .Item(3), slots 0 to 3.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP RIP Set Global"

            Dim ItemListCounter As Integer
            Dim temp_item1 As MyCommandItem

            'Item 1
            ItemListCounter = 0
            temp_item1 = Nothing
            temp_item1.Index = ItemListCounter
            temp_item1.DisplayName = "Logging level"
            temp_item1.Switch = "loglevel="
            ' The logging level has no IsRequired, so it may be left unset.
            temp_item1.InputControlType = InputControlTypeEnum.ComboBox
            temp_item1.AutoQuote = True
            ' Count 4 matches ReDim Item(3), indices 0 to 3, for none, error, warn and info.
            temp_item1.ComboBoxItems.Count = 4
            ReDim temp_item1.ComboBoxItems.Item(3)
            temp_item1.ComboBoxItems.Item(0).DisplayName = "None"
            temp_item1.ComboBoxItems.Item(0).Switch = "none"
            temp_item1.ComboBoxItems.Item(1).DisplayName = "Error"
            temp_item1.ComboBoxItems.Item(1).Switch = "error"
            temp_item1.ComboBoxItems.Item(2).DisplayName = "Warn"
            temp_item1.ComboBoxItems.Item(2).Switch = "warn"
            temp_item1.ComboBoxItems.Item(3).DisplayName = "Info"
            temp_item1.ComboBoxItems.Item(3).Switch = "info"
            temp_item1.ConcatenateTextValueToPrevText = True
            temp_item1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' 0 + 7 = 7.
            temp_item1.SyntaxPosition = ItemListCounter + SyntaxModifier
            .Item(ItemListCounter) = temp_item1

            'Item 2
            ItemListCounter = 1
            temp_item1 = Nothing
            temp_item1.Index = ItemListCounter
            temp_item1.DisplayName = "Minimum Trigger Time"
            temp_item1.Switch = "mintrig="
            temp_item1.InputControlType = InputControlTypeEnum.TextBox
            temp_item1.AutoQuote = True
            ' The minimum trigger time is the only required option here, and it is the only one
            ' typed as text.
            temp_item1.IsRequired = True
            temp_item1.ConcatenateTextValueToPrevText = True
            temp_item1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' 1 + 7 = 8.
            temp_item1.SyntaxPosition = ItemListCounter + SyntaxModifier
            .Item(ItemListCounter) = temp_item1

            'Item 3
            ItemListCounter = 2
            temp_item1 = Nothing
            temp_item1.Index = ItemListCounter
            temp_item1.DisplayName = "Peer Mode"
            temp_item1.Switch = "peermode="
            temp_item1.InputControlType = InputControlTypeEnum.ComboBox
            temp_item1.AutoQuote = True
            ' Count 3 matches ReDim Item(2), indices 0 to 2, for include, exclude and disable.
            temp_item1.ComboBoxItems.Count = 3
            ReDim temp_item1.ComboBoxItems.Item(2)
            temp_item1.ComboBoxItems.Item(0).DisplayName = "Include"
            temp_item1.ComboBoxItems.Item(0).Switch = "include"
            temp_item1.ComboBoxItems.Item(1).DisplayName = "Exclude"
            temp_item1.ComboBoxItems.Item(1).Switch = "exclude"
            temp_item1.ComboBoxItems.Item(2).DisplayName = "Disable"
            temp_item1.ComboBoxItems.Item(2).Switch = "disable"
            temp_item1.ConcatenateTextValueToPrevText = True
            ' Peer mode alone uses the group 5 background color. The other options use group 1.
            temp_item1.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
            ' 2 + 7 = 9.
            temp_item1.SyntaxPosition = ItemListCounter + SyntaxModifier
            .Item(ItemListCounter) = temp_item1

            'Help
            ItemListCounter = 3
            temp_item1 = Nothing
            temp_item1.Index = ItemListCounter
            temp_item1.DisplayName = HelpItemDisplayName
            temp_item1.Switch = HelpItemSwitch
            temp_item1.ExecuteOnDBLClick = True
            temp_item1.PermanentBgColor = globalHelpItemBackgroundColoR_
            temp_item1.IsHelpItem = True
            ' 3 + 7 = 10, the last position in this leaf.
            temp_item1.SyntaxPosition = ItemListCounter + SyntaxModifier
            .Item(ItemListCounter) = temp_item1
        End With
    End Function
End Module
