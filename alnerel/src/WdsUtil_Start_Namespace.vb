''' <summary>
''' Builds the leaf option list for /start-namespace: a required namespace name, a server name and
''' help. The shared counter is advanced by one and copied to a local. That local gives each item,
''' in order, the next SyntaxPosition, while the shared counter itself is not advanced again. Count
''' is set to three at the end.
''' </summary>
Module WdsUtil_Start_Namespace
    Function InitializeWdsUtilStartNamespaceData() As MyCommandItemCollection
        InitializeWdsUtilStartNamespaceData.ExtractDataOfSelectedItemOnly = False
        InitializeWdsUtilStartNamespaceData.IsEndOfBranch = True
        InitializeWdsUtilStartNamespaceData.CurrentlySelectedItemIndex = -1

        Dim node As New MyCommandItem
        Dim node_index As Integer = -1
        ' Example: a shared counter of 3 becomes 4, so the three items get positions 5, 6 and 7.
        globalNextSyntaxPosition_ += 1
        With InitializeWdsUtilStartNamespaceData
            Dim local_globalNextSyntaxPosition_ As Integer = globalNextSyntaxPosition_
            ' add item
            node = InitializeMyCommandItem()
            node_index += 1
            local_globalNextSyntaxPosition_ += 1
            node.Index = node_index
            node.DisplayName = "Namespace name"
            node.Switch = "/namespace:"
            node.InputControlType = InputControlTypeEnum.TextBox
            ' The only required item in this list.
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
            ' Group 67, as for /server: in the other leaf lists.
            node.SharedValuesGroupIndex = 67
            node.InputControlType = InputControlTypeEnum.TextBox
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

            ' node_index ends at 2, giving Count 3.
            .Count = node_index + 1
        End With

    End Function
End Module
