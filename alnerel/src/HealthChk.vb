''' <summary>
''' Builds a three-row collection: a required Result Directory row with a folder browser, a Target
''' Computer row and a /? help row. Rows are added with ReDim Preserve as itemIndex counts up from
''' 0. Their SyntaxPositions continue from the shared globalNextSyntaxPosition_, so these arguments
''' come after whatever positions that value covers. Count is set to itemIndex + 1 at the end.
''' </summary>
Module HealthChk

#Region "Public Declarations"

    Public Function InitializeHealthChkData() As MyCommandItemCollection

        Dim dcDiagData As New MyCommandItemCollection

        With dcDiagData

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

        End With

        Dim healthChkItem As New MyCommandItem
        Dim itemIndex As Integer = -1
        ' Positions continue after globalNextSyntaxPosition_. If it is 2, the items get 3 and 4, and
        ' Help gets 5.
        Dim itemSyntaxPositioN_ As Integer = globalNextSyntaxPosition_

        'Result Directory
        healthChkItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPositioN_ += 1
        healthChkItem.Index = itemIndex
        healthChkItem.DisplayName = "Result Directory"
        healthChkItem.IsRequired = True
        ' Result Directory is the only row here set IsRequired and the only one with a browser,
        ' which picks a folder. Neither value row has a Switch, so both are placed by position.
        healthChkItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        healthChkItem.InputControlType = InputControlTypeEnum.TextBox
        healthChkItem.AutoQuote = True
        healthChkItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        healthChkItem.SyntaxPosition = itemSyntaxPositioN_
        ReDim Preserve dcDiagData.Item(itemIndex)
        dcDiagData.Item(itemIndex) = healthChkItem

        'Target Computer
        healthChkItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPositioN_ += 1
        healthChkItem.Index = itemIndex
        healthChkItem.DisplayName = "Target Computer"
        healthChkItem.InputControlType = InputControlTypeEnum.TextBox
        healthChkItem.AutoQuote = True
        healthChkItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        healthChkItem.SyntaxPosition = itemSyntaxPositioN_
        ReDim Preserve dcDiagData.Item(itemIndex)
        dcDiagData.Item(itemIndex) = healthChkItem

        'Help 
        Dim helpCheckBoxCommandItem As New MyCommandItem()
        itemIndex += 1
        itemSyntaxPositioN_ += 1
        With helpCheckBoxCommandItem
            .Index = itemIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = itemSyntaxPositioN_
        End With
        ReDim Preserve dcDiagData.Item(itemIndex)
        dcDiagData.Item(itemIndex) = helpCheckBoxCommandItem

        ' With three rows itemIndex ends at 2, so Count becomes 3.
        dcDiagData.Count = itemIndex + 1

        Return dcDiagData

    End Function

#End Region

End Module
