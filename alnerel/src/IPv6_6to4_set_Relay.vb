''' <summary>
''' Fills the leaf for the 6to4 set relay command in the global command tree
''' NetCommandsVirtualListviewTrEE_ with four entries: name and interval text boxes, a state combo
''' box and a help entry. It only writes into that tree at a fixed path below the given parent. The
''' nodes along that path must already exist with enough items, and a repeat call replaces the
''' leaf's entries.
''' </summary>
Module IPv6_6to4_set_Relay
#Region "IPv6 6to4 Set Relay"
    ''' <summary>
    ''' The fifth path step is 1 here, against 0 for the interface command, so these two leaves sit
    ''' side by side under the same parent node.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPv66to4SetRelayData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).SubCommandsCollection
            ' Count 4 needs ReDim upper bound 3; changing one without the other leaves Count out
            ' of step with the array length.
            .Count = 4
            ReDim .Item(3)
            With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).SubCommandsCollection
                .ExtractDataOfSelectedItemOnly = False
                .IsEndOfBranch = True
                ' -1 is outside the 0 to 3 range, so it matches no entry.
                .CurrentlySelectedItemIndex = -1
                .ParentName = "Netsh Interface IPv6 6to4 Set Relay"
            End With
            With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0)
                .Index = 0
                .DisplayName = "Name"
                .Switch = "name="
                .InputControlType = InputControlTypeEnum.TextBox
                ' This Name entry sets no browse dialog, shared values group or IsRequired, unlike
                ' the interface command's Name.
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1)
                .Index = 1
                .DisplayName = "State"
                .Switch = "state="
                .InputControlType = InputControlTypeEnum.ComboBox ' inputcontrol-clike
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Upper bound 3 gives the four slots filled below, 0 to 3, matching Count 4.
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
                .SyntaxPosition = 8
            End With
            With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2)
                .Index = 2
                .DisplayName = "Interval"
                .Switch = "interval="
                ' Interval is a free text box, so nothing in this entry limits its value to a
                ' number.
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With
            With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3)
                .Index = 3
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' SyntaxPosition runs 7, 8, 9, 10 here, so the help entry has the highest value.
                .SyntaxPosition = 10
            End With
        End With
        ' The function always returns Nothing; its only effect is the tree writes above.
        Return Nothing
    End Function
#End Region
End Module
