''' <summary>
''' Builds the contents of one leaf of the shared command tree, the collection found at parentIndeX_
''' followed by child indexes 9, 1, 3, 0 and 0. The collection is first given a count of 2, a
''' two-slot array and its flags, and then a required Value item and a Help item are created and
''' placed in slots 0 and 1. The Value item offers eight presets. Labels 1 to 7 keep their own digit
''' as the switch, and a final Disable entry uses 0. The ancestor collections on the path are only
''' navigated, never created, so they must be set up before this call.
''' </summary>
Module IPSecurity_Dynamic_Set_Config_IPSecDiagnostics

    Function InitializeNetshIPSecurityDynamicSetConfigIPSecDiagnosticsData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        Dim cmdItem_Len1 As MyCommandItem
        Dim cmdItem_Len2 As MyCommandItem


        '*******************************************************************************************************
        '*******************************END OF Command configuration *******************************************
        '*******************************************************************************************************
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.count = 2
        ' The array bound 1 yields slots 0 and 1, the same size as the count of 2 just set.
        ' Replacing the array discards any items already at this node.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.item = New MyCommandItem(1) {}
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = 0 'False
        ' This is a branch end, since neither stored item is given child commands.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
        ' -1 falls outside the slots 0 to 1 allocated above, so no item is selected at the start.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "Netsh IPSecurity Dynamic Set Config"


        '*******************************************************************************************************
        '*******************************Configuring the item elements ******Do NOT CHANGE************************
        '*******************************************************************************************************

        cmdItem_Len1 = New MyCommandItem

        ' Keep this equal to the slot used when the item is stored below, which is 0.
        cmdItem_Len1.Index = 0
        cmdItem_Len1.DisplayName = "Value"
        cmdItem_Len1.Switch = "value="
        ' The input type combines a text box with the preset list assembled next.
        cmdItem_Len1.InputControlType = InputControlTypeEnum.TextAndComboBox
        cmdItem_Len1.AutoQuote = True
        cmdItem_Len1.IsRequired = True

        ' Upper bound 7 allocates eight entries, indexes 0 to 7. The count of 8 on the next line
        ' and the eight assignments below must all agree.
        cmdItem_Len1.ComboBoxItems.item = New MyComboBoxItemStruct(7) {}
        cmdItem_Len1.ComboBoxItems.count = 8

        ' For the numbered presets the label and the switch are the same digit. For example, slot
        ' 3 shows 4 and supplies 4.
        cmdItem_Len1.ComboBoxItems.item(0).DisplayName = "1"
        cmdItem_Len1.ComboBoxItems.item(0).Switch = "1"

        cmdItem_Len1.ComboBoxItems.item(1).DisplayName = "2"
        cmdItem_Len1.ComboBoxItems.item(1).Switch = "2"

        cmdItem_Len1.ComboBoxItems.item(2).DisplayName = "3"
        cmdItem_Len1.ComboBoxItems.item(2).Switch = "3"

        cmdItem_Len1.ComboBoxItems.item(3).DisplayName = "4"
        cmdItem_Len1.ComboBoxItems.item(3).Switch = "4"

        cmdItem_Len1.ComboBoxItems.item(4).DisplayName = "5"
        cmdItem_Len1.ComboBoxItems.item(4).Switch = "5"

        cmdItem_Len1.ComboBoxItems.item(5).DisplayName = "6"
        cmdItem_Len1.ComboBoxItems.item(5).Switch = "6"

        cmdItem_Len1.ComboBoxItems.item(6).DisplayName = "7"
        cmdItem_Len1.ComboBoxItems.item(6).Switch = "7"

        ' The last slot, index 7, breaks the pattern: its label is Disable and its switch is 0. So
        ' 0 comes after 7 in list order rather than first.
        cmdItem_Len1.ComboBoxItems.item(7).DisplayName = "Disable"
        cmdItem_Len1.ComboBoxItems.item(7).Switch = "0"

        cmdItem_Len1.ConcatenateTextValueToPrevText = True

        cmdItem_Len1.ConcatenateTextValueToPrevText = True
        cmdItem_Len1.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        ' Syntax position 8 puts the Value item directly before the Help item at 9, as in each
        ' sibling module.
        cmdItem_Len1.SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.item(0) = cmdItem_Len1
        '*************************************************************************************

        '*** Configuring last Item in each Sub Commands Collection *************
        '*** Network diagnostic tool help ***********
        cmdItem_Len2 = New MyCommandItem

        ' The Help item is index 1, which fills the second slot of the node's array.
        cmdItem_Len2.Index = 1
        cmdItem_Len2.DisplayName = "Help"
        cmdItem_Len2.Switch = "/?"
        cmdItem_Len2.ExecuteOnDBLClick = True
        cmdItem_Len2.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        cmdItem_Len2.IsHelpItem = True
        cmdItem_Len2.SyntaxPosition = 9
        ' Storing here completes the node: both slots allocated by the upper bound of 1 are now
        ' occupied.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.item(1) = cmdItem_Len2

    End Function
End Module
