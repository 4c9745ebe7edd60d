''' <summary>
''' Fills one leaf of the global command tree NetCommandsVirtualListviewTrEE_ with the three entries
''' of the 6to4 set interface command: a required name text box, a routing combo box and a help
''' entry. All of the work is writes at a fixed child path below the given parent, so every node
''' along that path must already hold enough items.
''' </summary>
Module IPv6_6to4_set_Interface
#Region "IPv6 6to4 Set Interface"
    ''' <summary>
    ''' The path 8, 6, 0, 3, 0 under parentIndeX_ is hard-coded, so reordering any collection along
    ''' it would send these writes to a different node.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPv66to4SetInterfaceData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection
            ' Count 3 pairs with ReDim upper bound 2, giving slots 0 to 2. ReDim without Preserve
            ' drops any earlier items, so a second call rebuilds the list.
            .Count = 3
            ReDim .Item(2)
            With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection
                .ExtractDataOfSelectedItemOnly = False
                .IsEndOfBranch = True
                ' -1 lies outside 0 to 2, so it matches no entry.
                .CurrentlySelectedItemIndex = -1
                .ParentName = "Netsh Interface IPv6 6to4 Set Interface"
            End With
            With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0)
                .Index = 0
                .DisplayName = "Name"
                .Switch = "name="
                .InputControlType = InputControlTypeEnum.TextBox
                ' Unlike the relay Name entry, this one also sets a shared values group, a
                ' NIC-name browse dialog and IsRequired.
                .BrowseDialogType = Declarations.BrowseDialogTypeStruct.NicName
                .AutoQuote = True
                .SharedValuesGroupIndex = 43
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1)
                .Index = 1
                .DisplayName = "Routing"
                .Switch = "routing="
                .InputControlType = InputControlTypeEnum.ComboBox ' inputcontrol-clike
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Upper bound 2 matches Count 3. Each Switch differs from its DisplayName, so
                ' Enable pairs with enabled.
                ReDim .ComboBoxItems.Item(2)
                .ComboBoxItems.Count = 3
                .ComboBoxItems.Item(0).DisplayName = "Default"
                .ComboBoxItems.Item(0).Switch = "default"
                .ComboBoxItems.Item(1).DisplayName = "Enable"
                .ComboBoxItems.Item(1).Switch = "enabled"
                .ComboBoxItems.Item(2).DisplayName = "Disable"
                .ComboBoxItems.Item(2).Switch = "disabled"
                .SyntaxPosition = 8
            End With
            With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2)
                .Index = 2
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 16
            End With
        End With
        ' The function always returns Nothing; its only effect is the tree writes above.
        Return Nothing
    End Function
#End Region
End Module
