''' <summary>
''' Builds the leaf option list for /start-multicasttransmission: image name, server name, a fixed
''' image-type switch, image group, image file name and help. Each item is re-initialized, given an
''' Index equal to its array slot, and stored in a freshly appended slot. Positions come from a
''' local copied from the shared counter after a single increment. Every item here, including help,
''' takes its SyntaxPosition from that running local, so the order of the blocks is the order of the
''' positions. Count is set to six at the end.
''' </summary>
Module WdsUtil_Start_MulticastTransmission
    Function InitializeWdsUtilStartMulticastTransmissionData() As MyCommandItemCollection
        InitializeWdsUtilStartMulticastTransmissionData.ExtractDataOfSelectedItemOnly = False
        InitializeWdsUtilStartMulticastTransmissionData.IsEndOfBranch = True
        InitializeWdsUtilStartMulticastTransmissionData.CurrentlySelectedItemIndex = -1

        Dim node As New MyCommandItem
        Dim node_index As Integer = -1
        ' Example: with the shared counter at 3 on entry it becomes 4, so the six items get
        ' positions 5 through 10 in block order.
        globalNextSyntaxPosition_ += 1
        With InitializeWdsUtilStartMulticastTransmissionData
            Dim local_globalNextSyntaxPosition_ As Integer = globalNextSyntaxPosition_
            ' add item
            node = InitializeMyCommandItem()
            node_index += 1
            local_globalNextSyntaxPosition_ += 1
            node.Index = node_index
            node.DisplayName = "Image name"
            node.Switch = "/image:"
            node.InputControlType = InputControlTypeEnum.TextBox
            ' One of two required items here; the other is the image-type switch.
            node.IsRequired = True
            node.AutoQuote = True
            node.ConcatenateTextValueToPrevText = True
            node.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            node.SyntaxPosition = local_globalNextSyntaxPosition_
            ReDim Preserve .Item(node_index)
            .Item(node_index) = node

            ' add item
            node = InitializeMyCommandItem()
            node_index += 1
            local_globalNextSyntaxPosition_ += 1
            node.Index = node_index
            node.DisplayName = "server name"
            node.Switch = "/server:"
            ' Same group number as /server: in the other leaf lists.
            node.SharedValuesGroupIndex = 67
            node.InputControlType = InputControlTypeEnum.TextBox
            node.AutoQuote = True
            node.ConcatenateTextValueToPrevText = True
            node.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            node.SyntaxPosition = local_globalNextSyntaxPosition_
            ReDim Preserve .Item(node_index)
            .Item(node_index) = node

            ' add item
            node = InitializeMyCommandItem()
            node_index += 1
            local_globalNextSyntaxPosition_ += 1
            node.Index = node_index
            node.DisplayName = "Image Type"
            ' The value is written into the switch text itself, so a check box, not a text box,
            ' carries it.
            node.Switch = "/imagetype:install"
            node.InputControlType = InputControlTypeEnum.CheckBox
            node.IsReadOnly = True ' it only comes for install image and "this" readonlyness would be good to be "inherited" by the command line preview
            node.IsRequired = True
            ' Pre-checked both in the item and in the list view; together with IsRequired and
            ' IsReadOnly the switch is present from the start.
            node.IsChecked = True
            node.IsCheckedInListview = True
            node.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            node.SyntaxPosition = local_globalNextSyntaxPosition_
            ReDim Preserve .Item(node_index)
            .Item(node_index) = node

            ' add item
            node = InitializeMyCommandItem()
            node_index += 1
            local_globalNextSyntaxPosition_ += 1
            node.Index = node_index
            node.DisplayName = "Image Group name"
            node.Switch = "/imagegroup:"
            node.InputControlType = InputControlTypeEnum.TextBox
            node.AutoQuote = True
            node.ConcatenateTextValueToPrevText = True
            node.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            node.SyntaxPosition = local_globalNextSyntaxPosition_
            ReDim Preserve .Item(node_index)
            .Item(node_index) = node

            ' add item
            node = InitializeMyCommandItem()
            node_index += 1
            local_globalNextSyntaxPosition_ += 1
            node.Index = node_index
            node.DisplayName = "image file name"
            node.Switch = "/filename:"
            node.InputControlType = InputControlTypeEnum.TextBox
            ' Adds a file-open browse dialog to this text box for choosing the image file.
            node.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            node.AutoQuote = True
            node.ConcatenateTextValueToPrevText = True
            node.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            node.SyntaxPosition = local_globalNextSyntaxPosition_
            ReDim Preserve .Item(node_index)
            .Item(node_index) = node

            ' add item - Help
            Dim node_help As New MyCommandItem
            node_index += 1
            local_globalNextSyntaxPosition_ += 1
            node_help.Index = node_index
            node_help.DisplayName = "Help"
            node_help.Switch = "/?"
            node_help.ExecuteOnDBLClick = True
            node_help.PermanentBgColor = globalHelpItemBackgroundColoR_
            node_help.IsHelpItem = True
            node_help.SyntaxPosition = local_globalNextSyntaxPosition_
            ReDim Preserve .Item(node_index)
            .Item(node_index) = node_help

            ' node_index ends at 5, giving Count 6.
            .Count = node_index + 1
        End With
    End Function
End Module
