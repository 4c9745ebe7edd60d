''' <summary>
''' Fills the leaf for the 6to4 set routing command in the global command tree
''' NetCommandsVirtualListviewTrEE_ with three entries: combo boxes for routing and site locals, and
''' a help entry. No text box appears here, so every value comes from a fixed choice list. It writes
''' at a fixed path below the given parent, so the nodes along that path must already exist.
''' </summary>
Module IPv6_6to4_set_Routing
#Region "IPv6 6to4 Set Routing"
    ''' <summary>
    ''' Path step 2 under node 3 places this leaf after the interface and relay leaves, which use
    ''' steps 0 and 1.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPv66to4SetRoutingData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).SubCommandsCollection
            ' Count 3 pairs with ReDim upper bound 2. Without Preserve, earlier items are dropped
            ' on each call.
            .Count = 3
            ReDim .Item(2)
            With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).SubCommandsCollection
                .ExtractDataOfSelectedItemOnly = False
                .IsEndOfBranch = True
                ' -1 lies outside 0 to 2, so it matches no entry.
                .CurrentlySelectedItemIndex = -1
                .ParentName = "Netsh Interface IPv6 6to4 Set Routing"
            End With
            With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0)
                .Index = 0
                .DisplayName = "Routing"
                .Switch = "routing="
                .InputControlType = InputControlTypeEnum.ComboBox ' inputcontrol-clike
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Routing here also offers Automatic, giving four choices in slots 0 to 3, while
                ' the interface command's routing list has only three.
                ReDim .ComboBoxItems.Item(3)
                .ComboBoxItems.Count = 4
                .ComboBoxItems.Item(0).DisplayName = "Enable"
                .ComboBoxItems.Item(0).Switch = "enabled"
                .ComboBoxItems.Item(1).DisplayName = "Disable"
                .ComboBoxItems.Item(1).Switch = "disabled"
                .ComboBoxItems.Item(2).DisplayName = "Automatic"
                .ComboBoxItems.Item(2).Switch = "automatic"
                .ComboBoxItems.Item(3).DisplayName = "Default"
                .ComboBoxItems.Item(3).Switch = "default"
                .SyntaxPosition = 7
            End With
            With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1)
                .Index = 1
                .DisplayName = "Site Locals"
                .Switch = "sitelocals="
                .InputControlType = InputControlTypeEnum.ComboBox ' inputcontrol-clike
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Site Locals has no Automatic choice, so upper bound 2 gives three slots,
                ' matching Count 3.
                ReDim .ComboBoxItems.Item(2)
                .ComboBoxItems.Count = 3
                .ComboBoxItems.Item(0).DisplayName = "Enable"
                .ComboBoxItems.Item(0).Switch = "enabled"
                .ComboBoxItems.Item(1).DisplayName = "Disable"
                .ComboBoxItems.Item(1).Switch = "disabled"
                .ComboBoxItems.Item(2).DisplayName = "Default"
                .ComboBoxItems.Item(2).Switch = "default"
                .SyntaxPosition = 8
            End With
            With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2)
                .Index = 2
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Positions run 7, 8, 9, which leaves the help entry last by SyntaxPosition.
                .SyntaxPosition = 9
            End With
        End With
        ' The function always returns Nothing; the caller sees only the tree writes above.
        Return Nothing
    End Function
#End Region
End Module
