''' <summary>
''' Fills one leaf node of the global command tree NetCommandsVirtualListviewTrEE_: the
''' sub-collection reached from entry parentIndeX_ through child indexes 9, 1, 3, 0 and then 5. It
''' sets the size and flags of that collection, then builds two MyCommandItem objects and stores
''' them in slots 0 and 1: a required Value entry with three preset choices, and a Help entry. Every
''' collection above the last one on that path must already exist when this runs, because the code
''' writes only into the final collection and creates none of its ancestors. Its five sibling
''' modules fill slots 0 to 4 of the same parent in the same way.
''' </summary>
Module IPSecurity_Dynamic_Set_Config_BootMode
    Function InitializeNetshIPSecurityDynamicSetConfigBootModeData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        Dim cmdItem_Len1 As MyCommandItem
        Dim cmdItem_Len2 As MyCommandItem


        '*******************************************************************************************************
        '*******************************END OF Command configuration *******************************************
        '*******************************************************************************************************
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.count = 2
        ' An upper bound of 1 gives two slots, indexes 0 and 1, which matches the count of 2 set
        ' just above. Assigning a new array also drops any items this node held before, so running
        ' the function again rebuilds the node.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.item = New MyCommandItem(1) {}
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.ExtractDataOfSelectedItemOnly = 0 'False
        ' The node is flagged as a branch end, and neither of the two items stored below gets a
        ' sub-collection of its own.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.IsEndOfBranch = True
        ' -1 lies outside the slot range 0 to 1 used here, so no valid item index is selected at
        ' the start.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' All six modules of this group write this same parent name text.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.ParentName = "Netsh IPSecurity Dynamic Set Config"


        '*******************************************************************************************************
        '*******************************Configuring the item elements ******Do NOT CHANGE************************
        '*******************************************************************************************************

        cmdItem_Len1 = New MyCommandItem

        ' Index mirrors the array slot this item is stored in at the end of the block, so keep the
        ' two equal if slots are rearranged.
        cmdItem_Len1.Index = 0
        cmdItem_Len1.DisplayName = "Value"
        cmdItem_Len1.Switch = "value="
        ' TextAndComboBox is used here together with the preset list built below. The
        ' IPSecLogInterval module uses plain TextBox and builds no list.
        cmdItem_Len1.InputControlType = InputControlTypeEnum.TextAndComboBox
        cmdItem_Len1.AutoQuote = True
        cmdItem_Len1.IsRequired = True

        ' An upper bound of 2 allocates three entries, indexes 0 to 2. This matches the count of 3
        ' on the next line and the three entries filled below, so adding a choice means raising
        ' both numbers.
        cmdItem_Len1.ComboBoxItems.item = New MyComboBoxItemStruct(2) {}
        cmdItem_Len1.ComboBoxItems.count = 3

        ' Each entry pairs a label with a switch text, here the label StateFul with the lower-case
        ' switch stateful.
        cmdItem_Len1.ComboBoxItems.item(0).DisplayName = "StateFul"
        cmdItem_Len1.ComboBoxItems.item(0).Switch = "stateful"

        cmdItem_Len1.ComboBoxItems.item(1).DisplayName = "Block"
        cmdItem_Len1.ComboBoxItems.item(1).Switch = "block"

        cmdItem_Len1.ComboBoxItems.item(2).DisplayName = "Permit"
        cmdItem_Len1.ComboBoxItems.item(2).Switch = "permit"

        cmdItem_Len1.ConcatenateTextValueToPrevText = True
        cmdItem_Len1.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        ' The Value item sits at syntax position 8, one below the Help item's 9, the same pair
        ' used by every module in this group.
        cmdItem_Len1.SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.item(0) = cmdItem_Len1
        '*************************************************************************************

        '*** Configuring last Item in each Sub Commands Collection *************
        '*** Network diagnostic tool help ***********
        cmdItem_Len2 = New MyCommandItem

        ' Index 1 is the last slot of the two-slot array, so the Help entry follows the Value
        ' entry.
        cmdItem_Len2.Index = 1
        cmdItem_Len2.DisplayName = "Help"
        cmdItem_Len2.Switch = "/?"
        cmdItem_Len2.ExecuteOnDBLClick = True
        cmdItem_Len2.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        cmdItem_Len2.IsHelpItem = True
        cmdItem_Len2.SyntaxPosition = 9
        ' This fills the second and final slot. Index 2 would fall outside the array allocated
        ' with upper bound 1.
        NetCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.item(1) = cmdItem_Len2

    End Function
End Module
