''' <summary>
''' Builds the leaf collection used under the Interface entry of the routing IP "add" menu. It holds
''' an interface name, a state and a help item, placed at syntax positions 6, 7 and 17 after the
''' parent's position-5 switch. Each item is set on a fresh MyCommandItem before it is stored in its
''' slot.
''' </summary>
Module Routing_IP_Add_Interface


#Region "IP Routing Interface Netsh Installation"
    Function InitializeNetshRoutingIPAddInterfaceData() As MyCommandItemCollection

        Dim TmpCommandItemCollection As MyCommandItemCollection
        ReDim TmpCommandItemCollection.Item(2)
        TmpCommandItemCollection.Count = 3
        ' Unlike the parent menu, this flag is False here. IsEndOfBranch marks the collection as
        ' having no deeper level, and none of its items sets a SubCommandsCollection.
        TmpCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        TmpCommandItemCollection.IsEndOfBranch = True
        TmpCommandItemCollection.CurrentlySelectedItemIndex = -1
        TmpCommandItemCollection.ParentName = "DNSCMD /ZoneAdd"

        '''''''''''''''''''''''''''''''
        Dim ThisCommandItem As MyCommandItem
        ThisCommandItem.Index = 0
        ThisCommandItem.DisplayName = "Interface Name"
        ThisCommandItem.Switch = "name="
        ThisCommandItem.SharedValuesGroupIndex = 43
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ' This item alone is marked IsRequired and AutoQuote, and it is the only one that offers a
        ' browse dialog for a NIC name.
        ThisCommandItem.BrowseDialogType = alnerel.Declarations.BrowseDialogTypeStruct.NicName
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ThisCommandItem.AutoQuote = True
        ThisCommandItem.IsRequired = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 6
        TmpCommandItemCollection.Item(0) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 1
        ThisCommandItem.DisplayName = "State"
        ThisCommandItem.Switch = "state="
        ThisCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' The choices come from a list shared in Declarations, while the TextAndComboBox control
        ' still accepts typed text.
        ThisCommandItem.ComboBoxItems = Declarations.enableDisableCombo_
        ThisCommandItem.ConcatenateTextValueToPrevText = True
        ThisCommandItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        ThisCommandItem.SyntaxPosition = 7
        TmpCommandItemCollection.Item(1) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        ThisCommandItem = New MyCommandItem
        ThisCommandItem.Index = 2
        ThisCommandItem.DisplayName = "Help"
        ThisCommandItem.Switch = "?"
        ThisCommandItem.ExecuteOnDBLClick = True
        ThisCommandItem.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        ThisCommandItem.IsHelpItem = True
        ' Position 17 is well past 6 and 7, so help sorts after both value items. It uses "?"
        ' together with IsHelpItem, unlike the parent's help entry.
        ThisCommandItem.SyntaxPosition = 17
        TmpCommandItemCollection.Item(2) = ThisCommandItem
        '''''''''''''''''''''''''''''''
        Return TmpCommandItemCollection
    End Function
#End Region


End Module
