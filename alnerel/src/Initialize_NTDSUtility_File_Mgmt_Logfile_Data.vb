''' <summary>
''' Builds the leaf collection for a single required Log File parameter: a text box with a file-open
''' browse dialog and AutoQuote set. Its syntax position is one above the caller's
''' globalNextSyntaxPosition_, which is read into a local and never changed here.
''' </summary>
Module Initialize_NTDSUtility_File_Mgmt_Logfile_Data
    Function InitializeNTDSUtilityFileMgmtLogfileData() As MyCommandItemCollection
        Dim output As New MyCommandItemCollection
        output.ExtractDataOfSelectedItemOnly = False
        output.IsEndOfBranch = True
        output.CurrentlySelectedItemIndex = -1
        Dim currentCommandItem As New MyCommandItem
        Dim myCount As Integer = -1

        With output
            Dim defaultSyntaxPosition As Integer = globalNextSyntaxPosition_

            currentCommandItem = InitializeMyCommandItem()
            myCount += 1
            ' With base n, the Log File entry takes n+1.
            defaultSyntaxPosition += 1
            currentCommandItem.Index = myCount
            currentCommandItem.DisplayName = "Log File"
            currentCommandItem.InputControlType = InputControlTypeEnum.TextBox
            currentCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            currentCommandItem.IsRequired = True
            currentCommandItem.AutoQuote = True
            currentCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            currentCommandItem.SyntaxPosition = defaultSyntaxPosition
            ReDim Preserve .Item(myCount)
            .Item(myCount) = currentCommandItem

            ' One entry leaves myCount at 0, so Count is 1.
            .Count = myCount + 1
        End With

        Return output
    End Function
End Module
