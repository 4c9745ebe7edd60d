''' <summary>
''' Builds the end-of-branch fields for setting the active target: two required text inputs, a DFS
''' path and a target share, followed by a Help item. Rather than changing
''' globalNextSyntaxPosition_, it reads the value into a local counter and raises that once per
''' item. The three items thus get consecutive positions, and the shared counter stays as the caller
''' left it.
''' </summary>
Module Initialize_DFSUtil_Client_Property_State_Active_Data
    Function InitializeDFSUtilClientPropertyStateActiveData() As MyCommandItemCollection
        Dim result As New MyCommandItemCollection

        result.ExtractDataOfSelectedItemOnly = False
        result.IsEndOfBranch = True
        result.CurrentlySelectedItemIndex = -1

        Dim tmpCommandItem As New MyCommandItem
        Dim index As Integer = -1

        With result

            ' With the shared counter at 4 here, DFS Path gets 5, the target share gets 6 and Help
            ' gets 7.
            Dim syntaxPosition As Integer = globalNextSyntaxPosition_

            ' Each input field starts from InitializeMyCommandItem(), while the Help item further
            ' down starts from New MyCommandItem.
            tmpCommandItem = InitializeMyCommandItem()
            index += 1
            syntaxPosition += 1
            tmpCommandItem.Index = index
            tmpCommandItem.DisplayName = "DFS Path"
            tmpCommandItem.InputControlType = _
                InputControlTypeEnum.TextBox
            ' Both input fields are marked required and auto-quoted.
            tmpCommandItem.IsRequired = True
            tmpCommandItem.AutoQuote = True
            tmpCommandItem.PermanentBgColor = _
                globalItemGroup_1_BackgroundColoR_
            tmpCommandItem.SyntaxPosition = syntaxPosition

            ReDim Preserve result.Item(index)
            result.Item(index) = tmpCommandItem

            tmpCommandItem = InitializeMyCommandItem()
            index += 1
            syntaxPosition += 1
            tmpCommandItem.Index = index
            tmpCommandItem.DisplayName = "Target Server and Share (\\server\share)"
            tmpCommandItem.InputControlType = _
                InputControlTypeEnum.TextBox
            tmpCommandItem.IsRequired = True
            tmpCommandItem.AutoQuote = True
            tmpCommandItem.PermanentBgColor = _
                globalItemGroup_1_BackgroundColoR_
            tmpCommandItem.SyntaxPosition = syntaxPosition

            ReDim Preserve result.Item(index)
            result.Item(index) = tmpCommandItem

            tmpCommandItem = New MyCommandItem
            index += 1
            syntaxPosition += 1
            tmpCommandItem.Index = index
            tmpCommandItem.DisplayName = "Help"
            tmpCommandItem.Switch = "/?"
            tmpCommandItem.ExecuteOnDBLClick = True
            tmpCommandItem.PermanentBgColor = _
            globalHelpItemBackgroundColoR_
            tmpCommandItem.IsHelpItem = True
            tmpCommandItem.SyntaxPosition = syntaxPosition

            ReDim Preserve .Item(index)
            result.Item(index) = tmpCommandItem

            ' Three items in slots 0 to 2 give a Count of 3.
            .Count = index + 1

        End With

        Return result
    End Function

End Module
