''' <summary>
''' Fills one leaf of the global command tree, the collection reached from parentIndeX_ through
''' child indexes 9, 1, 3, 0 and 4. The collection is given a count of 2, a matching two-slot array
''' and its flags. A required Value item with three presets then goes in slot 0, and a Help item
''' goes in slot 1. The presets are listed from the highest switch to the lowest: Strong 2, Standard
''' 1, Disable 0. Each collection above the last one on the path must already be filled, because the
''' code only writes into the final collection.
''' </summary>
Module IPSecurity_Dynamic_Set_Config_StrongCRLCheck

    Function InitializeNetshIPSecurityDynamicSetConfigStrongCRLCheckData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        Dim cmdItem_Len1 As MyCommandItem
        Dim cmdItem_Len2 As MyCommandItem


        '*******************************************************************************************************
        '*******************************END OF Command configuration *******************************************
        '*******************************************************************************************************
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.count = 2
        ' The bound of 1 creates slots 0 and 1, which is consistent with the count of 2 above. The
        ' new array also removes any earlier items at this node.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.item = New MyCommandItem(1) {}
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.ExtractDataOfSelectedItemOnly = 0 'False
        ' The node is a leaf, and the two items stored below get no sub-collections.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.IsEndOfBranch = True
        ' -1 is not one of the slots 0 to 1, so no item is selected initially.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.ParentName = "Netsh IPSecurity Dynamic Set Config"


        '*******************************************************************************************************
        '*******************************Configuring the item elements ******Do NOT CHANGE************************
        '*******************************************************************************************************

        cmdItem_Len1 = New MyCommandItem

        ' Keep this equal to slot 0, where the item is stored at the end of the block.
        cmdItem_Len1.Index = 0
        cmdItem_Len1.DisplayName = "Value"
        cmdItem_Len1.Switch = "value="
        cmdItem_Len1.InputControlType = InputControlTypeEnum.TextAndComboBox
        cmdItem_Len1.AutoQuote = True
        cmdItem_Len1.IsRequired = True

        ' Upper bound 2 makes three entries, indexes 0 to 2, which matches the count of 3 and the
        ' three assignments that follow.
        cmdItem_Len1.ComboBoxItems.item = New MyComboBoxItemStruct(2) {}
        cmdItem_Len1.ComboBoxItems.count = 3

        ' Slot order runs opposite to the switch values: slot 0 is 2, slot 1 is 1 and slot 2 is 0.
        cmdItem_Len1.ComboBoxItems.item(0).DisplayName = "Strong"
        cmdItem_Len1.ComboBoxItems.item(0).Switch = "2"

        cmdItem_Len1.ComboBoxItems.item(1).DisplayName = "Standard"
        cmdItem_Len1.ComboBoxItems.item(1).Switch = "1"

        cmdItem_Len1.ComboBoxItems.item(2).DisplayName = "Disable"
        cmdItem_Len1.ComboBoxItems.item(2).Switch = "0"

        cmdItem_Len1.ConcatenateTextValueToPrevText = True
        cmdItem_Len1.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        ' Position 8 precedes the Help item's position 9, the same pair used throughout this
        ' group.
        cmdItem_Len1.SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.item(0) = cmdItem_Len1
        '*************************************************************************************

        '*** Configuring last Item in each Sub Commands Collection *************
        '*** Network diagnostic tool help ***********
        cmdItem_Len2 = New MyCommandItem

        ' The Help item takes index 1, the second and last slot.
        cmdItem_Len2.Index = 1
        cmdItem_Len2.DisplayName = "Help"
        cmdItem_Len2.Switch = "?"
        cmdItem_Len2.ExecuteOnDBLClick = True
        cmdItem_Len2.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        cmdItem_Len2.IsHelpItem = True
        cmdItem_Len2.SyntaxPosition = 9
        ' This fills the remaining slot, so both elements of the array allocated with upper bound
        ' 1 are now set.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection.item(1) = cmdItem_Len2

    End Function
End Module
