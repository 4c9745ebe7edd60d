''' <summary>
''' Builds the synchronize branch of the PNRP cloud menu and the leaf it leads to. The branch
''' builder adds host, help and seed-server entries. Its host entry calls the leaf builder, which
''' holds two required text inputs, host= and cloud=, followed by a help item, and its seed-server
''' entry calls the cloud flush builder. Both builders raise the shared globalNextSyntaxPosition_ on
''' entry. The branch builder resets that counter to its own value before each entry, so the host
''' leaf and the seed subtree start from the same number.
''' </summary>
Module P2P_PNRP_Cloud_Synchronize_Host
    Public Function InitializeNetshP2PPNRPCloudSynchronizeHostData() As MyCommandItemCollection
        ' As a leaf, data is not limited to the selected item, and the collection ends its branch.
        Dim myCommandItems As New MyCommandItemCollection With {.ExtractDataOfSelectedItemOnly = False, .IsEndOfBranch = True}
        myCommandItems.CurrentlySelectedItemIndex = -1
        Dim LastItemIndex As Integer = -1
        globalNextSyntaxPosition_ += 1 ' start syntax position with 1
        ' The local copy is raised once per item and not written back. Example: a global of 5
        ' before the call becomes 6, and host=, cloud= and Help get syntax positions 7, 8 and 9.
        Dim myLocalNextSyntaxPosition As Integer = globalNextSyntaxPosition_

        Dim item_ As New MyCommandItem
        ' The New instance is replaced, so each input item starts from InitializeMyCommandItem's
        ' defaults.
        item_ = InitializeMyCommandItem()
        With item_
            LastItemIndex += 1
            myLocalNextSyntaxPosition += 1
            .Index = LastItemIndex
            .DisplayName = "Host Name"
            .Switch = "host="
            .InputControlType = InputControlTypeEnum.TextBox
            ' Host and cloud are both marked required here, as in the ping host leaf.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = myLocalNextSyntaxPosition
        End With
        ' The array grows by one slot and keeps earlier items before the item is stored in it.
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        myCommandItems.Item(LastItemIndex) = item_

        item_ = InitializeMyCommandItem()
        With item_
            LastItemIndex += 1
            myLocalNextSyntaxPosition += 1
            .Index = LastItemIndex
            .DisplayName = "Cloud Name"
            .Switch = "cloud="
            ' Group 47 is the same group used on every cloud= item in these files.
            .SharedValuesGroupIndex = 47
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = myLocalNextSyntaxPosition
        End With
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        myCommandItems.Item(LastItemIndex) = item_

        ' The help item is built with New only and is set apart by IsHelpItem and the help color.
        Dim HelpItem As New MyCommandItem
        With HelpItem
            LastItemIndex += 1
            myLocalNextSyntaxPosition += 1
            .Index = LastItemIndex
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = myLocalNextSyntaxPosition
        End With
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        myCommandItems.Item(LastItemIndex) = HelpItem

        ' Three items end at index 2, so Count is 3.
        myCommandItems.Count = LastItemIndex + 1

        Return myCommandItems
    End Function
End Module

Module P2P_PNRP_Cloud_Synchronize
    Public Function InitializeNetshP2PPNRPCloudSynchronizeData() As MyCommandItemCollection
        ' As a branch, only the selected entry's data is extracted.
        Dim myCommandItems As New MyCommandItemCollection With {.ExtractDataOfSelectedItemOnly = True}
        myCommandItems.CurrentlySelectedItemIndex = -1
        Dim LastItemIndex As Integer = -1
        globalNextSyntaxPosition_ += 1 ' start syntax position with 1
        Dim myLocalNextSyntaxPosition As Integer = globalNextSyntaxPosition_
        LastItemIndex += 1
        ' The reset before each entry means that the seed entry's child starts from this builder's
        ' value, not from where the host leaf left the global.
        globalNextSyntaxPosition_ = myLocalNextSyntaxPosition
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        With myCommandItems.Item(LastItemIndex)
            .DisplayName = "Host"
            .SyntaxPosition = myLocalNextSyntaxPosition
            .Switch = "host"
            .Index = LastItemIndex
            ' This call creates a new host leaf collection for this entry, so the entry does not
            ' share it with the ping host leaf.
            .SubCommandsCollection = P2P_PNRP_Cloud_Synchronize_Host.InitializeNetshP2PPNRPCloudSynchronizeHostData()
        End With

        LastItemIndex += 1
        globalNextSyntaxPosition_ = myLocalNextSyntaxPosition
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        With myCommandItems.Item(LastItemIndex)
            .DisplayName = "Help"
            .SyntaxPosition = myLocalNextSyntaxPosition
            ' This help entry has no IsHelpItem flag or help color, unlike the leaf's help item.
            .Switch = "?"
            .Index = LastItemIndex
            .ExecuteOnDBLClick = True
        End With

        LastItemIndex += 1
        globalNextSyntaxPosition_ = myLocalNextSyntaxPosition
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        With myCommandItems.Item(LastItemIndex)
            .DisplayName = "Seed Server"
            .SyntaxPosition = myLocalNextSyntaxPosition
            .Switch = "seed"
            .Index = LastItemIndex
            ' Seed Server reuses the cloud flush builder, as the ping menu's seed entry also does.
            .SubCommandsCollection = P2P_PNRP_Cloud_Flush.InitializeNetshP2PPNRPCloudFlushData()
        End With
        ' Three entries end at index 2, giving Count 3.
        myCommandItems.Count = LastItemIndex + 1

        Return myCommandItems
    End Function
End Module
