''' <summary>
''' Builds a fresh MyCommandItemCollection for adding a persistent static route and returns it. Its
''' entries are destination, mask, interface, next hop, protocol, preference, metric, view and help.
''' One local MyCommandItem is filled, stored in its slot, then replaced with New before the next
''' entry is built. Slot, Index and SyntaxPosition advance together, from 0 and 6 up to 8 and 14.
''' The three required entries come first in colour group 1, the optional ones follow in group 2,
''' and help comes last.
''' </summary>
Module Routing_IP_Add_PersistentRoute


#Region "IP Routing Persistent Route Netsh Installation"
    ''' <summary>
    ''' Builds the list for a persistent static route: nine slots (bound 8, Count = 9). Destination,
    ''' mask and interface name are required, and help is last at position 14.
    ''' </summary>
    Function InitializeNetshRoutingIPAddPersistentRouteData() As MyCommandItemCollection

        ' The collection is built in a local and returned whole at the end. Count has to equal the
        ' number of slots ReDim creates, because nothing in this method recomputes it. Adding an
        ' entry therefore means raising both the bound and Count.
        Dim TmpCommandItemCollection As MyCommandItemCollection
        ReDim TmpCommandItemCollection.Item(8)
        TmpCommandItemCollection.Count = 9
        ' Every list in this document sets these three values the same way: false, true and -1. A
        ' new list should copy them to stay consistent with the others.
        TmpCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        TmpCommandItemCollection.IsEndOfBranch = True
        TmpCommandItemCollection.CurrentlySelectedItemIndex = -1

        '''''''''''''''''''''''''''''''
        Dim ThisCommandItem As MyCommandItem
        ' Index mirrors the array slot the entry is stored in, and SyntaxPosition rises by one per
        ' entry from 6. Inserting an entry means renumbering every later Index, slot and position,
        ' including help's.
        ThisCommandItem.Index = 0
        ThisCommandItem.DisplayName = "Destination Address"
        ThisCommandItem.Switch = "dest="
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ThisCommandItem.AutoQuote = True
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.IsRequired = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        ' Positions 6 to 8 hold the three required entries, all in colour group 1. The optional
        ' entries start at 9.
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
        ' Here the interface is required and uses the switch name=, whereas the non-persistent
        ' route list uses nameorindex= and leaves it optional.
        ThisCommandItem.Index = 2
        ThisCommandItem.DisplayName = "Interface Name"
        ThisCommandItem.Switch = "name="
        ThisCommandItem.SharedValuesGroupIndex = 43
        ThisCommandItem.BrowseDialogType = alnerel.Declarations.BrowseDialogTypeStruct.NicName
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ThisCommandItem.AutoQuote = True
        ThisCommandItem.IsRequired = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 8
        TmpCommandItemCollection.Item(2) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 3
        ThisCommandItem.DisplayName = "Next Hop"
        ThisCommandItem.Switch = "nhop="
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' Next hop is optional. Unlike destination, mask and interface, it does not set AutoQuote,
        ' so that flag keeps its default after New.
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ' Next hop opens color group 2, together with protocol, preference, metric and view.
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 9
        TmpCommandItemCollection.Item(3) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 4
        ThisCommandItem.DisplayName = "Protocol"
        ThisCommandItem.Switch = "proto="
        ' Protocol and view use TextAndComboBox here, while the filter and AutoDHCP lists in this
        ' document use plain ComboBox for their fixed choices.
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' The bound 1 gives two protocol choices, matching Count = 2. The second choice shows a
        ' long label but its Switch is nondod.
        ReDim ThisCommandItem.ComboBoxItems.Item(1)
        ThisCommandItem.ComboBoxItems.Count = 2
        ' The switches static and nondod are also two of the seven choices in the preference-level
        ' list, where nondod has a shorter label.
        ThisCommandItem.ComboBoxItems.Item(0).DisplayName = "Static"
        ThisCommandItem.ComboBoxItems.Item(0).Switch = "static"
        ThisCommandItem.ComboBoxItems.Item(1).DisplayName = "Do not trigger demand-dial connection"
        ThisCommandItem.ComboBoxItems.Item(1).Switch = "nondod"
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 10
        TmpCommandItemCollection.Item(4) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 5
        ThisCommandItem.DisplayName = "Preference"
        ' Preference and metric are plain text boxes, and no range or numeric check is made on
        ' them here.
        ThisCommandItem.Switch = "preference="
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ThisCommandItem.AutoQuote = True
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 11
        TmpCommandItemCollection.Item(5) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 6
        ThisCommandItem.DisplayName = "Metric"
        ThisCommandItem.Switch = "metric="
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ThisCommandItem.AutoQuote = True
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 12
        TmpCommandItemCollection.Item(6) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 7
        ThisCommandItem.DisplayName = "View"
        ThisCommandItem.Switch = "view="
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' These view choices repeat those of the non-persistent route list. Change both together
        ' to keep the two lists alike.
        ReDim ThisCommandItem.ComboBoxItems.Item(2)
        ThisCommandItem.ComboBoxItems.Count = 3
        ThisCommandItem.ComboBoxItems.Item(0).DisplayName = "Unicast"
        ThisCommandItem.ComboBoxItems.Item(0).Switch = "unicast"
        ThisCommandItem.ComboBoxItems.Item(1).DisplayName = "Multicast"
        ThisCommandItem.ComboBoxItems.Item(1).Switch = "multicast"
        ThisCommandItem.ComboBoxItems.Item(2).DisplayName = "Both"
        ThisCommandItem.ComboBoxItems.Item(2).Switch = "both"
        ThisCommandItem.AutoQuote = True
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 13
        TmpCommandItemCollection.Item(7) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 8
        ThisCommandItem.DisplayName = "Help"
        ' Help uses "?" here, as in the preference-level list. The boundary, filter and most
        ' AutoDHCP lists use "/?" instead.
        ThisCommandItem.Switch = "?"
        ThisCommandItem.ExecuteOnDBLClick = True
        ' Help sets no InputControlType and is marked by IsHelpItem and ExecuteOnDBLClick instead.
        ' It takes the help background colour rather than a group colour.
        ThisCommandItem.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        ThisCommandItem.IsHelpItem = True
        ' Position 14 is one past view's 13. A new optional entry goes before help and pushes it
        ' to 15.
        ThisCommandItem.SyntaxPosition = 14
        TmpCommandItemCollection.Item(8) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        Return TmpCommandItemCollection
    End Function
#End Region


End Module
