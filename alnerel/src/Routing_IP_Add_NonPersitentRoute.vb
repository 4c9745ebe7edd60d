''' <summary>
''' Declares the option list for adding a non-persistent IP route, built by one function that fills
''' an eight-slot MyCommandItemCollection and returns it. Options are written in slot order: each
''' one is reset with New, filled, and stored. Index equals the slot and SyntaxPosition is the slot
''' plus six, running from 6 for the destination to 13 for help. Two required address items come
''' first, then the optional interface item, then four optional route settings. One of those
''' settings is a three-way view choice.
''' </summary>
Module Routing_IP_Add_NonPersitentRoute


#Region "IP Routing Nonpersistent Route Netsh Installation"
    ''' <summary>
    ''' Builds the list for a non-persistent route. Destination and mask are required, the rest are
    ''' optional, and help comes last at position 13. The bound 7 gives eight slots, matching Count
    ''' = 8.
    ''' </summary>
    Function InitializeNetshRoutingIPAddNonPersitentRouteData() As MyCommandItemCollection

        Dim TmpCommandItemCollection As MyCommandItemCollection
        ReDim TmpCommandItemCollection.Item(7)
        TmpCommandItemCollection.Count = 8
        TmpCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        ' No item here sets SubCommandsCollection, which fits the list being marked as the end of
        ' a branch.
        TmpCommandItemCollection.IsEndOfBranch = True
        TmpCommandItemCollection.CurrentlySelectedItemIndex = -1

        '''''''''''''''''''''''''''''''
        Dim ThisCommandItem As MyCommandItem
        ThisCommandItem.Index = 0
        ThisCommandItem.DisplayName = "Destination Address"
        ' The switches dest= and mask= differ from dstaddr= and dstmask= in the filter list, so
        ' copying an item between the two lists means changing its switch as well.
        ThisCommandItem.Switch = "dest="
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ThisCommandItem.AutoQuote = True
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ' Only this item and the destination mask set IsRequired; every later option can be left
        ' empty.
        ThisCommandItem.IsRequired = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 6
        TmpCommandItemCollection.Item(0) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 1
        ThisCommandItem.DisplayName = "Destination Mask"
        ThisCommandItem.Switch = "mask="
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ThisCommandItem.AutoQuote = True
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.IsRequired = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 7
        TmpCommandItemCollection.Item(1) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ' Unlike the persistent route list, this interface item is not required and its switch is
        ' nameorindex= rather than name=. It shares group 43 and the NIC browse dialog with the
        ' other interface items.
        ThisCommandItem.Index = 2
        ' Color group 1 covers destination, mask and interface, the three items at positions 6 to
        ' 8.
        ThisCommandItem.DisplayName = "Interface Name/Index"
        ThisCommandItem.Switch = "nameorindex="
        ThisCommandItem.SharedValuesGroupIndex = 43
        ThisCommandItem.BrowseDialogType = alnerel.Declarations.BrowseDialogTypeStruct.NicName
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ThisCommandItem.AutoQuote = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 8
        TmpCommandItemCollection.Item(2) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 3
        ThisCommandItem.DisplayName = "Next Hop"
        ThisCommandItem.Switch = "nhop="
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' Next hop is the only text-box option in this list that does not set AutoQuote.
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ' Color group 2 holds next hop, preference, metric and view, separating the optional route
        ' settings from the destination and interface.
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 9
        TmpCommandItemCollection.Item(3) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 4
        ThisCommandItem.DisplayName = "Preference"
        ThisCommandItem.Switch = "preference="
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ThisCommandItem.AutoQuote = True
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 10
        ' Preference and metric are plain text boxes, so no range or fixed set of values is
        ' offered for them here.
        TmpCommandItemCollection.Item(4) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 5
        ThisCommandItem.DisplayName = "Metric"
        ThisCommandItem.Switch = "metric="
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ThisCommandItem.AutoQuote = True
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 11
        TmpCommandItemCollection.Item(5) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 6
        ThisCommandItem.DisplayName = "View"
        ThisCommandItem.Switch = "view="
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' The bound 2 gives three view choices, matching Count = 3. These Switch values are
        ' lowercase, unlike the uppercase ones in the filter list.
        ReDim ThisCommandItem.ComboBoxItems.Item(2)
        ThisCommandItem.ComboBoxItems.Count = 3
        ThisCommandItem.ComboBoxItems.Item(0).DisplayName = "Unicast"
        ThisCommandItem.ComboBoxItems.Item(0).Switch = "unicast"
        ThisCommandItem.ComboBoxItems.Item(1).DisplayName = "Multicast"
        ThisCommandItem.ComboBoxItems.Item(1).Switch = "multicast"
        ThisCommandItem.ComboBoxItems.Item(2).DisplayName = "Both"
        ThisCommandItem.ComboBoxItems.Item(2).Switch = "both"
        ' View sets AutoQuote even though it is a combo-box item, unlike the two combo items in
        ' the filter list.
        ThisCommandItem.AutoQuote = True
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 12
        TmpCommandItemCollection.Item(6) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 7
        ThisCommandItem.DisplayName = "Help"
        ThisCommandItem.Switch = "?"
        ThisCommandItem.ExecuteOnDBLClick = True
        ThisCommandItem.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        ThisCommandItem.IsHelpItem = True
        ' Slot 7 plus six gives 13, one past View at 12, so help is placed after every option.
        ThisCommandItem.SyntaxPosition = 13
        TmpCommandItemCollection.Item(7) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        Return TmpCommandItemCollection
    End Function
#End Region


End Module
