''' <summary>
''' Declares the option list for adding a multicast scope boundary, filled and returned by one
''' function. The collection is sized to four slots, and then three text-box options and a help item
''' are written one per slot. Each item's Index equals its slot and its SyntaxPosition is the slot
''' plus six. Each item is reset with New before it is filled, so no setting carries over from the
''' previous one.
''' </summary>
Module Routing_IP_Add_MulticastScope


#Region "IP Routing Multicast Scope Boundries Netsh Installation"
    ''' <summary>
    ''' Builds the list for a multicast scope: group address, group mask and scope name, all
    ''' required, followed by help. The bound 3 gives four slots, matching Count = 4.
    ''' </summary>
    Function InitializeNetshRoutingIPAddMulticastScopeData() As MyCommandItemCollection

        Dim TmpCommandItemCollection As MyCommandItemCollection
        ReDim TmpCommandItemCollection.Item(3)
        TmpCommandItemCollection.Count = 4
        TmpCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        ' No item here sets SubCommandsCollection, which fits the list being marked as the end of
        ' a branch.
        TmpCommandItemCollection.IsEndOfBranch = True
        TmpCommandItemCollection.CurrentlySelectedItemIndex = -1

        '''''''''''''''''''''''''''''''
        Dim ThisCommandItem As MyCommandItem
        ' The three options share color group 1, so they appear as one group.
        ThisCommandItem.Index = 0
        ThisCommandItem.DisplayName = "Group Address"
        ThisCommandItem.Switch = "grpaddr="
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' AutoQuote is set on all three options. None of them uses a combo box, so the list offers
        ' no fixed choices.
        ThisCommandItem.AutoQuote = True
        ThisCommandItem.IsRequired = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        ' The three options take positions 6, 7 and 8 for slots 0, 1 and 2, matching the
        ' slot-plus-six rule.
        ThisCommandItem.SyntaxPosition = 6
        TmpCommandItemCollection.Item(0) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 1
        ThisCommandItem.DisplayName = "Group Mask"
        ThisCommandItem.Switch = "grpmask="
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ThisCommandItem.AutoQuote = True
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.IsRequired = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 7
        TmpCommandItemCollection.Item(1) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 2
        ThisCommandItem.DisplayName = "Scope Name"
        ThisCommandItem.Switch = "scopename="
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ThisCommandItem.AutoQuote = True
        ThisCommandItem.IsRequired = True
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 8
        TmpCommandItemCollection.Item(2) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 3
        ThisCommandItem.DisplayName = "Help"
        ThisCommandItem.Switch = "?"
        ' Help sets no input control type and no AutoQuote. It is the only item here marked to run
        ' on double click.
        ThisCommandItem.ExecuteOnDBLClick = True
        ThisCommandItem.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        ThisCommandItem.IsHelpItem = True
        ' Help takes position 9, one past the last option at 8, so it is placed after them.
        ThisCommandItem.SyntaxPosition = 9
        TmpCommandItemCollection.Item(3) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        Return TmpCommandItemCollection
    End Function
#End Region


End Module
