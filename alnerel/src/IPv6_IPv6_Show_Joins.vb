''' <summary>
''' Fills one fixed node of the global command tree with the parameters for netsh interface IPv6
''' "show joins", writing in place rather than building a separate collection. The node is reached
''' from parentIndeX_ through sub-collection slots 8, 6, 10 and 6. Its Count and item array are
''' reset first, then three items are stored at fixed slots 0 to 2: interface name, display level
''' and help. Index values and syntax positions 7 to 9 are written as literals, so they must be kept
''' in step with the slot each item goes into.
''' </summary>
Module IPv6_IPv6_Show_Joins
    Public Function InitializeNetshInterfaceIPv6IPv6ShowJoinsData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' parentIndeX_ and every slot on this path must already exist in the tree, or the indexing
        ' throws. Count 3 matches the upper bound 2 that ReDim gives on the next line.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(6).SubCommandsCollection.Count = 3
        ' ReDim without Preserve discards whatever items the node held before, so calling this
        ' again rebuilds the list from scratch.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(6).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(6).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(6).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(6).SubCommandsCollection.ParentName = "Netsh Interface IPv6 Show Joins"

        Dim mcHelp_cmdItem As New MyCommandItem,
                mcmdItem As MyCommandItem

        mcmdItem = New MyCommandItem


        With mcmdItem
            .Index = 0
            .DisplayName = "Interface"
            .Switch = "interface="
            .InputControlType = InputControlTypeEnum.TextBox
            ' The interface item takes its browse dialog and shared-values group from NicName
            ' members, where the list-building modules instead start from the prebuilt shared
            ' interface item.
            .BrowseDialogType = BrowseDialogTypeStruct.NicName
            .SharedValuesGroupIndex = SharedValuesGroupStruct.NicName
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0) = mcmdItem

        'level "<normal|verbose>"
        mcmdItem = New MyCommandItem

        With mcmdItem
            .Index = 1
            .DisplayName = "Display Level"
            .Switch = "level="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            ' Combo entries are written by direct index 0 and 1, within the two-slot array created
            ' above.
            .ComboBoxItems.Item(0).DisplayName = "Normal"
            .ComboBoxItems.Item(0).Switch = "normal"
            .ComboBoxItems.Item(1).DisplayName = "Verbose"
            .ComboBoxItems.Item(1).Switch = "verbose"
            .SyntaxPosition = 8
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1) = mcmdItem

        mcHelp_cmdItem = New MyCommandItem
        'help
        With mcHelp_cmdItem
            .Index = 2
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 9
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2) = mcHelp_cmdItem

        ' The built items live only in the tree node, and the function's own result variable is
        ' not assigned anywhere in this body.
        Return InitializeNetshInterfaceIPv6IPv6ShowJoinsData
    End Function

End Module
