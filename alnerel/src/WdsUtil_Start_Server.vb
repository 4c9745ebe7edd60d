''' <summary>
''' Builds the leaf option list used by the start and stop verbs for both server and transport
''' server: progress and verbose check boxes, a server name and help. Each option is prepared in
''' node, stored in a newly appended slot, and numbered from a local copy of the shared counter
''' taken after one increment. The two check boxes use fixed positions 2 and 3, while the local
''' still advances past them.
''' </summary>
Module WdsUtil_Start_Server
    Function InitializeWdsUtilStartServerData() As MyCommandItemCollection
        InitializeWdsUtilStartServerData.ExtractDataOfSelectedItemOnly = False
        InitializeWdsUtilStartServerData.IsEndOfBranch = True
        InitializeWdsUtilStartServerData.CurrentlySelectedItemIndex = -1

        Dim node As New MyCommandItem
        Dim node_index As Integer = -1
        ' Example: a shared counter of 3 becomes 4; the local then reaches 5 and 6 on the check
        ' boxes, so /server: gets 7 and help 8.
        globalNextSyntaxPosition_ += 1
        With InitializeWdsUtilStartServerData
            Dim local_globalNextSyntaxPosition_ As Integer = globalNextSyntaxPosition_
            ' add item
            node = InitializeMyCommandItem()
            node_index += 1
            local_globalNextSyntaxPosition_ += 1
            node.Index = node_index
            node.DisplayName = "Display progress status"
            node.Switch = "/progress"
            ' 65 and 66 below match /progress and /verbose in the set-transportserver list.
            node.SharedValuesGroupIndex = 65
            node.InputControlType = InputControlTypeEnum.CheckBox
            node.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            ' A fixed position, not the running local; the increment above still runs so later
            ' positions stay in step.
            node.SyntaxPosition = 2
            ReDim Preserve .Item(node_index)
            .Item(node_index) = node

            ' add item
            node = InitializeMyCommandItem()
            node_index += 1
            local_globalNextSyntaxPosition_ += 1
            node.Index = node_index
            node.DisplayName = "Display verbose output"
            node.Switch = "/verbose"
            node.SharedValuesGroupIndex = 66
            node.InputControlType = InputControlTypeEnum.CheckBox
            node.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            node.SyntaxPosition = 3
            ReDim Preserve .Item(node_index)
            .Item(node_index) = node

            ' add item
            node = InitializeMyCommandItem()
            node_index += 1
            local_globalNextSyntaxPosition_ += 1
            node.Index = node_index
            node.DisplayName = "server name"
            node.Switch = "/server:"
            ' 67, as for /server: in every other leaf list here.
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

            ' node_index ends at 3, giving Count 4.
            .Count = node_index + 1
        End With

    End Function
End Module
