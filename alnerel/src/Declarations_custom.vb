''' <summary>
''' Builds a fixed tree of netsh command descriptions, one collection per node, for a screen that
''' lets a user pick commands and fill in their values. Most functions return a collection built
''' from local structures. Branch builders such as InitializeNetshSetData and
''' InitializeNetshHelperData call the leaf builders, so each call builds fresh subtrees. A branch
''' collection sets ExtractDataOfSelectedItemOnly to True and leaves IsEndOfBranch unset. A leaf
''' collection sets the reverse and holds the value entries plus a help entry.
''' InitializeNetshNetworkBridgeData differs: it returns nothing and instead writes its collection
''' into the shared NetCommandsVirtualListviewTrEE_.
''' </summary>
Module Netsh_Set_File

    ''' <summary>
    ''' Builds the leaf collection for "set file". It has three entries, open, append and close,
    ''' that exclude one another, plus a help entry. InitializeNetshSetData attaches it under its
    ''' File item.
    ''' </summary>
    Function InitializeNetshSetFileData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection
        ' Count must equal the array's upper bound plus one. ReDim Item(3) makes slots 0 to 3,
        ' which is four slots, so Count is 4. If you change one of these values, change the other
        ' with it.
        result.Count = 4
        ReDim result.Item(3)
        result.ExtractDataOfSelectedItemOnly = False
        result.IsEndOfBranch = True
        ' -1 lies outside the slot range 0 to 3, so it matches no item.
        result.CurrentlySelectedItemIndex = -1
        result.ParentName = "Netsh Set File"

        ' Each entry is a structure value. It is filled field by field and then assigned into its
        ' array slot. Any field left unset keeps its default: False, 0 or Nothing.
        Dim Item0, Item1, Item2, Item4 As MyCommandItem
        'item '0
        Item0.Index = 0
        Item0.DisplayName = "Open"
        Item0.Switch = "open"
        ' ExclusiveList names the switches of the other two entries, each followed by a hyphen.
        ' Across the three entries, each of open, append and close lists the other two. Keep this
        ' form if a switch is renamed.
        Item0.ExclusiveList = "append-close-"
        Item0.InputControlType = InputControlTypeEnum.TextBox
        Item0.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        Item0.AutoQuote = True
        Item0.IsRequired = True
        Item0.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Positions 4 to 7 follow the File item of the parent collection, which sits at position
        ' 3.
        Item0.SyntaxPosition = 4
        result.Item(0) = Item0
        'item '1
        Item1.Index = 1
        Item1.DisplayName = "Append"
        Item1.Switch = "append"
        Item1.ExclusiveList = "open-close-"
        Item1.InputControlType = InputControlTypeEnum.TextBox
        Item1.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        Item1.AutoQuote = True
        Item1.IsRequired = True
        Item1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item1.SyntaxPosition = 5
        result.Item(1) = Item1
        'item '2
        Item2.Index = 2
        Item2.DisplayName = "Close"
        Item2.Switch = "close"
        Item2.ExclusiveList = "append-open-"
        ' Close is a check box. Unlike the two file-path entries above it, it has no browse dialog
        ' and no AutoQuote.
        Item2.InputControlType = InputControlTypeEnum.CheckBox
        Item2.IsRequired = True
        Item2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item2.SyntaxPosition = 6
        result.Item(2) = Item2
        'item '3 
        Dim item3 As MyCommandItem
        item3.Index = 3
        item3.DisplayName = "Help"
        ' This help pattern repeats in most leaf collections: switch "/?", run on double click,
        ' the help background colour, IsHelpItem set, and the last SyntaxPosition.
        item3.Switch = "/?"
        item3.ExecuteOnDBLClick = True
        item3.PermanentBgColor = globalHelpItemBackgroundColoR_
        item3.IsHelpItem = True
        item3.SyntaxPosition = 7
        result.Item(3) = item3

        Return result
    End Function

End Module
Module Netsh_Set_Machine
    ''' <summary>
    ''' Leaf collection for "set machine". It holds one computer-name value, which is not marked
    ''' IsRequired, plus help.
    ''' </summary>
    Function InitializeNetshSetMachineData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection
        result.Count = 2
        ReDim result.Item(1)
        result.ExtractDataOfSelectedItemOnly = False
        result.IsEndOfBranch = True
        result.CurrentlySelectedItemIndex = -1
        result.ParentName = "Netsh Set Machine"

        Dim item0, Item1 As MyCommandItem
        'ITEM '0
        item0.Index = 0
        item0.DisplayName = "Computer Name"
        item0.Switch = "name="
        item0.InputControlType = InputControlTypeEnum.TextBox
        item0.AutoQuote = True
        ' Every item in this file that sets ConcatenateTextValueToPrevText has a switch ending in
        ' "=". Examples are "name=", "mode=", "id=" and "forcecompatmode=".
        item0.ConcatenateTextValueToPrevText = True
        item0.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item0.SyntaxPosition = 4
        result.Item(0) = item0
        'item '1
        Item1.Index = 1
        Item1.DisplayName = "Help"
        Item1.Switch = "/?"
        Item1.ExecuteOnDBLClick = True
        Item1.PermanentBgColor = globalHelpItemBackgroundColoR_
        Item1.IsHelpItem = True
        Item1.SyntaxPosition = 5
        result.Item(1) = Item1
        Return result
    End Function

End Module
Module Netsh_Set_Mode
    ''' <summary>
    ''' Leaf collection for "set mode". It holds one required value chosen from two presets, plus
    ''' help.
    ''' </summary>
    Function InitializeNetshSetModeData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection
        result.Count = 2
        ReDim result.Item(1)
        result.ExtractDataOfSelectedItemOnly = False
        result.IsEndOfBranch = True
        result.CurrentlySelectedItemIndex = -1
        result.ParentName = "Netsh Set Mode"

        Dim item0, Item1 As MyCommandItem
        'ITEM '0
        item0.Index = 0
        item0.DisplayName = "Mode"
        item0.Switch = "mode="
        item0.InputControlType = InputControlTypeEnum.TextAndComboBox
        item0.AutoQuote = True
        item0.IsRequired = True
        ' The combo list follows the same rule as the collections: Count 2 matches ReDim Item(1),
        ' which gives slots 0 and 1.
        item0.ComboBoxItems.Count = 2
        ReDim item0.ComboBoxItems.Item(1)
        ' Each preset pairs the text shown to the user with its Switch value. For example,
        ' "Online" pairs with "online".
        item0.ComboBoxItems.Item(0).DisplayName = "Online"
        item0.ComboBoxItems.Item(0).Switch = "online"
        item0.ComboBoxItems.Item(1).DisplayName = "Offline"
        item0.ComboBoxItems.Item(1).Switch = "offline"

        item0.ConcatenateTextValueToPrevText = True
        item0.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item0.SyntaxPosition = 4
        result.Item(0) = item0
        'item '1
        Item1.Index = 1
        Item1.DisplayName = "Help"
        Item1.Switch = "/?"
        Item1.ExecuteOnDBLClick = True
        Item1.PermanentBgColor = globalHelpItemBackgroundColoR_
        Item1.IsHelpItem = True
        Item1.SyntaxPosition = 5
        result.Item(1) = Item1
        Return result
    End Function

End Module
Module Netsh_Set
    ''' <summary>
    ''' Branch collection for "netsh set". Each of its three items gets a freshly built leaf
    ''' collection from the builders above.
    ''' </summary>
    Function InitializeNetshSetData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection
        ReDim result.Item(2)
        result.Count = 3
        ' This collection uses the branch settings: ExtractDataOfSelectedItemOnly is True and
        ' IsEndOfBranch keeps its default of False.
        result.ExtractDataOfSelectedItemOnly = True
        result.CurrentlySelectedItemIndex = -1
        result.ParentName = "Netsh Set"
        '''''''''
        result.Item(0).DisplayName = "File"
        result.Item(0).Switch = "file"
        result.Item(0).SyntaxPosition = 3
        result.Item(0).Index = 0
        result.Item(0).SubCommandsCollection = InitializeNetshSetFileData()
        '''''''''
        result.Item(1).DisplayName = "Machine"
        result.Item(1).Switch = "machine"
        result.Item(1).SyntaxPosition = 3
        result.Item(1).Index = 1
        ' Machine is the only item of the three marked ExecuteOnDBLClick and IsLeaf, and it still
        ' carries a sub-collection.
        result.Item(1).ExecuteOnDBLClick = True
        result.Item(1).IsLeaf = True
        result.Item(1).SubCommandsCollection = InitializeNetshSetMachineData()
        '''''''''
        result.Item(2).DisplayName = "Mode"
        result.Item(2).Switch = "mode"
        result.Item(2).SyntaxPosition = 3
        result.Item(2).Index = 2
        result.Item(2).SubCommandsCollection = InitializeNetshSetModeData()

        Return result
    End Function
End Module
Module Netsh_Show
    ''' <summary>
    ''' Leaf collection for "netsh show". It holds one required value with the presets alias and
    ''' helper, plus help.
    ''' </summary>
    Function InitializeNetshShowData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection
        result.Count = 2
        ReDim result.Item(1)
        result.ExtractDataOfSelectedItemOnly = False
        result.IsEndOfBranch = True
        result.CurrentlySelectedItemIndex = -1
        result.ParentName = "Netsh show"

        Dim item0, Item1 As MyCommandItem
        'ITEM '0
        item0.Index = 0
        ' This item sets no Switch of its own; only its two presets carry switch text.
        item0.DisplayName = "Show"
        item0.InputControlType = InputControlTypeEnum.TextAndComboBox
        item0.AutoQuote = True
        item0.IsRequired = True
        item0.ComboBoxItems.Count = 2
        ReDim item0.ComboBoxItems.Item(1)
        item0.ComboBoxItems.Item(0).DisplayName = "Alias"
        item0.ComboBoxItems.Item(0).Switch = "alias"
        item0.ComboBoxItems.Item(1).DisplayName = "Helper"
        item0.ComboBoxItems.Item(1).Switch = "helper"
        item0.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item0.SyntaxPosition = 4
        result.Item(0) = item0
        'item '1
        Item1.Index = 1
        Item1.DisplayName = "Help"
        Item1.Switch = "/?"
        Item1.ExecuteOnDBLClick = True
        Item1.PermanentBgColor = globalHelpItemBackgroundColoR_
        Item1.IsHelpItem = True
        Item1.SyntaxPosition = 5
        result.Item(1) = Item1
        Return result
    End Function

End Module
Module NetshDump
    ''' <summary>
    ''' Leaf collection for "netsh dump". It holds one optional output file, chosen with a save
    ''' dialog and introduced by the "&gt;" switch, plus help.
    ''' </summary>
    Function InitializeNetshDumpData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection
        result.Count = 2
        ReDim result.Item(1)
        result.ExtractDataOfSelectedItemOnly = False
        result.IsEndOfBranch = True
        result.CurrentlySelectedItemIndex = -1
        result.ParentName = "Netsh Dump"

        Dim item0, Item1 As MyCommandItem
        'ITEM '0
        item0.Index = 0
        item0.DisplayName = "Output To File"
        item0.Switch = ">"
        item0.InputControlType = InputControlTypeEnum.TextBox
        item0.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        item0.AutoQuote = True
        item0.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Positions here are 7 and 8, higher than those of the other leaf collections in this
        ' file.
        item0.SyntaxPosition = 7
        result.Item(0) = item0
        'item '1
        Item1.Index = 1
        Item1.DisplayName = "Help"
        Item1.Switch = "/?"
        Item1.ExecuteOnDBLClick = True
        Item1.PermanentBgColor = globalHelpItemBackgroundColoR_
        Item1.IsHelpItem = True
        Item1.SyntaxPosition = 8
        result.Item(1) = Item1
        Return result
    End Function
End Module
Module NetshHelper
    ''' <summary>
    ''' Branch collection for helpers, with Add and Delete. Each Switch holds two words, such as
    ''' "Add Helper".
    ''' </summary>
    Function InitializeNetshHelperData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection
        ReDim result.Item(1)
        result.Count = 2
        result.ExtractDataOfSelectedItemOnly = True
        result.CurrentlySelectedItemIndex = -1
        result.ParentName = "Netsh"
        '''''''''
        result.Item(0).DisplayName = "Add"
        result.Item(0).Switch = "Add Helper"
        result.Item(0).SyntaxPosition = 3
        result.Item(0).Index = 0
        result.Item(0).SubCommandsCollection = InitializeNetshHelperAddData()
        '''''''''
        result.Item(1).DisplayName = "Delete"
        result.Item(1).Switch = "Delete helper"
        result.Item(1).SyntaxPosition = 3
        result.Item(1).Index = 1
        result.Item(1).SubCommandsCollection = InitializeNetshHelperDeleteData()
        Return result
    End Function
End Module
Module NetshHelperAdd
    ''' <summary>
    ''' Leaf collection for adding a helper. It holds one required DLL path, chosen with an open
    ''' dialog, plus help.
    ''' </summary>
    Function InitializeNetshHelperAddData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection
        result.Count = 2
        ReDim result.Item(1)
        result.ExtractDataOfSelectedItemOnly = False
        result.IsEndOfBranch = True
        result.CurrentlySelectedItemIndex = -1
        result.ParentName = "Netsh Add Helper"

        Dim item0, Item1 As MyCommandItem
        'ITEM '0
        item0.Index = 0
        item0.DisplayName = "DLL File Name"
        ' This value has no Switch, so the path entry carries no switch text of its own.
        item0.InputControlType = InputControlTypeEnum.TextBox
        item0.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        item0.AutoQuote = True
        item0.IsRequired = True
        ' The filter uses the description|pattern form of the .NET file dialogs, so only *.dll
        ' files are listed.
        item0.FileFilterString = "Dynamic Link Libraries(*.dll)|*.dll"
        item0.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item0.SyntaxPosition = 3
        result.Item(0) = item0
        'item '1
        Item1.Index = 1
        Item1.DisplayName = "Help"
        Item1.Switch = "/?"
        Item1.ExecuteOnDBLClick = True
        Item1.PermanentBgColor = globalHelpItemBackgroundColoR_
        Item1.IsHelpItem = True
        Item1.SyntaxPosition = 4
        result.Item(1) = Item1
        Return result
    End Function
End Module
Module NetshHelperDelete
    ''' <summary>
    ''' Builds the same shape as InitializeNetshHelperAddData, differing only in ParentName. If you
    ''' change the fields of one, check the other.
    ''' </summary>
    Function InitializeNetshHelperDeleteData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection
        result.Count = 2
        ReDim result.Item(1)
        result.ExtractDataOfSelectedItemOnly = False
        result.IsEndOfBranch = True
        result.CurrentlySelectedItemIndex = -1
        result.ParentName = "Netsh delete Helper"

        Dim item0, Item1 As MyCommandItem
        'ITEM '0
        item0.Index = 0
        item0.DisplayName = "DLL File Name"
        item0.InputControlType = InputControlTypeEnum.TextBox
        item0.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        item0.AutoQuote = True
        item0.IsRequired = True
        item0.FileFilterString = "Dynamic Link Libraries(*.dll)|*.dll"
        item0.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item0.SyntaxPosition = 3
        result.Item(0) = item0
        'item '1
        Item1.Index = 1
        Item1.DisplayName = "Help"
        Item1.Switch = "/?"
        Item1.ExecuteOnDBLClick = True
        Item1.PermanentBgColor = globalHelpItemBackgroundColoR_
        Item1.IsHelpItem = True
        Item1.SyntaxPosition = 4
        result.Item(1) = Item1
        Return result
    End Function
End Module

Module NetshRemoteComputer
    ''' <summary>
    ''' Leaf collection with one computer name or IP address value, plus help. Its ParentName is the
    ''' same text as the collection from InitializeNetshSetMachineData.
    ''' </summary>
    Function InitializeNetshRemoteComputerData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection
        result.Count = 2
        ReDim result.Item(1)
        result.ExtractDataOfSelectedItemOnly = False
        result.IsEndOfBranch = True
        result.CurrentlySelectedItemIndex = -1
        result.ParentName = "Netsh Set Machine"
        '''''''''
        Dim item0, Item1 As MyCommandItem
        'ITEM '0
        item0.Index = 0
        item0.DisplayName = "Computer Name/IP Address"
        item0.InputControlType = InputControlTypeEnum.TextBox
        item0.AutoQuote = True
        item0.Flag3 = True
        item0.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Unlike the other value entries in this file, this one uses SyntaxPosition 0, sets no
        ' Switch and sets Flag3.
        item0.SyntaxPosition = 0
        result.Item(0) = item0
        'item '1
        Item1.Index = 1
        Item1.DisplayName = "Help"
        Item1.Switch = "/?"
        Item1.ExecuteOnDBLClick = True
        Item1.PermanentBgColor = globalHelpItemBackgroundColoR_
        Item1.IsHelpItem = True
        Item1.SyntaxPosition = 5
        result.Item(1) = Item1

        Return result
    End Function
End Module

Module NetworkBridge_Set_Adapter
    ''' <summary>
    ''' Leaf collection for "bridge set adapter". It holds two required name=value entries and a
    ''' help entry.
    ''' </summary>
    Function InitializeNetshNetworkBridgeSetAdapterData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection
        result.Count = 3
        ReDim result.Item(2)
        result.ExtractDataOfSelectedItemOnly = False
        result.IsEndOfBranch = True
        result.CurrentlySelectedItemIndex = -1
        result.ParentName = "Netsh Bridge Set Adapter"

        Dim item0, Item1, Item2 As MyCommandItem
        'ITEM '0
        item0.Index = 0
        item0.DisplayName = "Adapter ID"
        item0.Switch = "id="
        item0.InputControlType = InputControlTypeEnum.TextBox
        item0.AutoQuote = True
        item0.IsRequired = True
        item0.ConcatenateTextValueToPrevText = True
        item0.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item0.SyntaxPosition = 5
        result.Item(0) = item0
        'item '1
        Item1.Index = 1
        Item1.DisplayName = "Force Compatibility Mode"
        Item1.Switch = "forcecompatmode="
        Item1.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' The preset list comes from the shared enableDisableCombo_ rather than being built here.
        Item1.ComboBoxItems = enableDisableCombo_
        Item1.AutoQuote = True
        Item1.IsRequired = True
        Item1.ConcatenateTextValueToPrevText = True
        Item1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item1.SyntaxPosition = 6
        result.Item(1) = Item1
        'item '2
        Item2.Index = 2
        Item2.DisplayName = "Help"
        ' The bridge collections use "?" as the help switch, without the slash used elsewhere in
        ' this file.
        Item2.Switch = "?"
        Item2.ExecuteOnDBLClick = True
        Item2.PermanentBgColor = globalHelpItemBackgroundColoR_
        Item2.IsHelpItem = True
        Item2.SyntaxPosition = 7
        result.Item(2) = Item2

        Return result
    End Function
End Module
Module NetworkBridge_Set
    ''' <summary>
    ''' Branch collection for "bridge set". Adapter leads to the set-adapter leaf collection.
    ''' </summary>
    Function InitializeNetshNetworkBridgeSetData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection
        ReDim result.Item(1)
        result.Count = 2
        result.ExtractDataOfSelectedItemOnly = True
        result.CurrentlySelectedItemIndex = -1
        result.ParentName = "Netsh Bridge Set"
        '''''''''
        result.Item(0).DisplayName = "Adapter"
        result.Item(0).Switch = "adapter"
        result.Item(0).SyntaxPosition = 4
        result.Item(0).Index = 0
        result.Item(0).SubCommandsCollection = InitializeNetshNetworkBridgeSetAdapterData()
        ' This Help item is a plain entry. It has no IsHelpItem flag and no background colour,
        ' unlike the help entries of the leaf collections.
        result.Item(1).DisplayName = "Help"
        result.Item(1).Switch = "?"
        result.Item(1).SyntaxPosition = 4
        result.Item(1).Index = 1
        result.Item(1).ExecuteOnDBLClick = True

        Return result
    End Function

End Module
Module NetworkBridge_Show_Adapter
    ''' <summary>
    ''' Leaf collection for "bridge show adapter". It holds one optional id= value and help.
    ''' </summary>
    Function InitializeNetshNetworkBridgeShowAdapterData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection
        result.Count = 2
        ReDim result.Item(1)
        result.ExtractDataOfSelectedItemOnly = False
        result.IsEndOfBranch = True
        result.CurrentlySelectedItemIndex = -1
        result.ParentName = "Netsh Bridge Show Adapter"

        Dim item0, Item1 As MyCommandItem
        'ITEM '0
        item0.Index = 0
        item0.DisplayName = "Adapter ID"
        item0.Switch = "id="
        item0.InputControlType = InputControlTypeEnum.TextBox
        item0.AutoQuote = True
        item0.ConcatenateTextValueToPrevText = True
        item0.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item0.SyntaxPosition = 5
        result.Item(0) = item0
        'item '1
        Item1.Index = 1
        Item1.DisplayName = "Help"
        Item1.Switch = "/?"
        Item1.ExecuteOnDBLClick = True
        Item1.PermanentBgColor = globalHelpItemBackgroundColoR_
        Item1.IsHelpItem = True
        Item1.SyntaxPosition = 6
        result.Item(1) = Item1
        Return result
    End Function
End Module
Module NetworkBridge_Show
    ''' <summary>
    ''' Branch collection for "bridge show". Its Adapter item is marked IsLeaf and ExecuteOnDBLClick
    ''' while still holding a sub-collection, like Machine in InitializeNetshSetData.
    ''' </summary>
    Function InitializeNetshNetworkBridgeShowData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection
        ReDim result.Item(1)
        result.Count = 2
        result.ExtractDataOfSelectedItemOnly = True
        result.CurrentlySelectedItemIndex = -1
        result.ParentName = "Netsh Bridge Show"
        '''''''''
        result.Item(0).DisplayName = "Adapter"
        result.Item(0).Switch = "adapter"
        result.Item(0).SyntaxPosition = 4
        result.Item(0).Index = 0
        result.Item(0).ExecuteOnDBLClick = True
        result.Item(0).IsLeaf = True
        result.Item(0).SubCommandsCollection = InitializeNetshNetworkBridgeShowAdapterData()
        result.Item(1).DisplayName = "Help"
        result.Item(1).Switch = "?"
        result.Item(1).SyntaxPosition = 4
        result.Item(1).Index = 1
        result.Item(1).ExecuteOnDBLClick = True

        Return result
    End Function

End Module
Module Netsh_NetworkBridge

    ''' <summary>
    ''' Writes the bridge branch into the shared tree in place, under item 13 of the node at
    ''' parentIndeX_. parentIndeX_ must be a valid index into the tree, and that node's
    ''' SubCommandsCollection must have at least 14 items. Otherwise the indexing fails.
    ''' </summary>
    Function InitializeNetshNetworkBridgeData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' A new six-slot array replaces any earlier children at this spot, so calling this again
        ' discards them. The Count of 6 set next matches slots 0 to 5.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item = New MyCommandItem(5) {}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Count = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.ParentName = "Netsh Bridge"

        ' FullName is set only in this function, alongside DisplayName, for each bridge command
        ' except Help.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(0).DisplayName = "Dump"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(0).FullName = "Display Configuration Script"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(0).Switch = "dump"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(0).SyntaxPosition = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(0).Index = 0
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(0).ExecuteOnDBLClick = True

        ' Install and Uninstall are leaves run on double click, with no sub-collection. Dump is
        ' also run on double click but is not marked IsLeaf.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(1).DisplayName = "Install"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(1).FullName = "Install Network Bridge"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(1).Switch = "install"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(1).SyntaxPosition = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(1).Index = 1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(1).IsLeaf = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(1).ExecuteOnDBLClick = True

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(2).DisplayName = "Set"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(2).FullName = "Set Configuration"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(2).Switch = "set"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(2).SyntaxPosition = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(2).Index = 2
        ' This links the set and show branches built above into the tree. Each call builds fresh
        ' collections.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(2).SubCommandsCollection = NetworkBridge_Set.InitializeNetshNetworkBridgeSetData

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(3).DisplayName = "Show"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(3).FullName = "Show Information"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(3).Switch = "show"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(3).SyntaxPosition = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(3).Index = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(3).SubCommandsCollection = NetworkBridge_Show.InitializeNetshNetworkBridgeShowData

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(4).DisplayName = "Uninstall"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(4).FullName = "Uninstall Network Bridge"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(4).Switch = "uninstall"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(4).SyntaxPosition = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(4).Index = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(4).IsLeaf = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(4).ExecuteOnDBLClick = True

        ' Help is the last slot, index 5. It uses the "?" switch like the other bridge
        ' collections.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(5).DisplayName = "Help"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(5).Switch = "?"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(5).SyntaxPosition = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(5).Index = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SubCommandsCollection.Item(5).ExecuteOnDBLClick = True

    End Function

End Module
