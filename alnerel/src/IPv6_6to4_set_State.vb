''' <summary>
''' Fills the leaf for the 6to4 set state command in the global command tree
''' NetCommandsVirtualListviewTrEE_ with three entries: state and undo-on-stop combo boxes and a
''' help entry. Its layout matches the routing leaf beside it: a four-choice list followed by a
''' three-choice list without Automatic. All writes go to a fixed path below the given parent, and
''' the nodes along that path must already exist.
''' </summary>
Module IPv6_6to4_set_State
#Region "IPv6 6to4 Set State"
    ''' <summary>
    ''' Path step 3 under node 3 is the fourth sibling leaf, after the interface, relay and routing
    ''' leaves at 0, 1 and 2.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPv66to4SetStateData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).SubCommandsCollection
            ' Count 3 and ReDim upper bound 2 must agree. ReDim drops any prior items, so repeat
            ' calls start fresh.
            .Count = 3
            ReDim .Item(2)
            With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).SubCommandsCollection
                .ExtractDataOfSelectedItemOnly = False
                .IsEndOfBranch = True
                ' -1 is outside 0 to 2, so it matches no entry.
                .CurrentlySelectedItemIndex = -1
                .ParentName = "Netsh Interface IPv6 6to4 Set State"
            End With
            With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0)
                .Index = 0
                .DisplayName = "State"
                .Switch = "state="
                .InputControlType = InputControlTypeEnum.ComboBox ' inputcontrol-clike
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Upper bound 3 gives four slots for Enable, Disable, Automatic and Default,
                ' matching Count 4.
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
            With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1)
                .Index = 1
                .DisplayName = "Undo On Stop"
                .Switch = "undoonstop="
                .InputControlType = InputControlTypeEnum.ComboBox ' inputcontrol-clike
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Undo On Stop offers no Automatic choice, so only three slots are allocated.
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
            With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2)
                .Index = 2
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' 10 skips 9 after the two parameters at 7 and 8, yet it still gives help the
                ' highest SyntaxPosition here.
                .SyntaxPosition = 10
            End With
        End With
        ' The function always returns Nothing; the results exist only in the tree updated above.
        Return Nothing
    End Function
#End Region
End Module
