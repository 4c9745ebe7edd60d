' Builds the end-of-branch argument list for the transaction file-info command. It holds one
' required file name, chosen with a file-open browse dialog, followed by a Help entry. Syntax
' positions count up from the current globalNextSyntaxPosition_ through a local copy, so the
' global is read but never changed.
Imports ComponentBusinessLogic
Module FSUtil_Transaction_FileInfo
    Public Function InitializeFSUtilTransactionFileInfoData() As MyCommandItemCollection
        Dim myMyCommandItemCollection As New MyCommandItemCollection
        With myMyCommandItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim myMyCommandItem As New MyCommandItem
            Dim i As Integer = -1
            ' Positions are relative to the caller's raised global. If the global is 3, File name
            ' gets 4 and Help gets 5.
            Dim syntaxPosition As Integer = globalNextSyntaxPosition_
            myMyCommandItem = InitializeMyCommandItem()
            i += 1
            syntaxPosition += 1
            myMyCommandItem.Index = i
            myMyCommandItem.DisplayName = "File name"
            myMyCommandItem.Switch = ""
            myMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
            ' The file-open dialog is offered as well as plain text entry. The item also has an
            ' empty Switch, so only the path itself is placed in the command.
            myMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            myMyCommandItem.IsRequired = True
            ' AutoQuote is set because file paths can contain spaces.
            myMyCommandItem.AutoQuote = True
            myMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myMyCommandItem.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(i)
            .Item(i) = myMyCommandItem

            ' Help uses a fresh New instance with the help colour and IsHelpItem set. It is placed
            ' last, after the argument.
            Dim myMyCommandItem3 As New MyCommandItem
            i += 1
            syntaxPosition += 1
            myMyCommandItem3.Index = i
            myMyCommandItem3.DisplayName = "Help"
            myMyCommandItem3.Switch = ""
            myMyCommandItem3.ExecuteOnDBLClick = True
            myMyCommandItem3.PermanentBgColor = globalHelpItemBackgroundColoR_
            myMyCommandItem3.IsHelpItem = True
            myMyCommandItem3.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(i)
            .Item(i) = myMyCommandItem3
            ' Two entries give a final i of 1 and a Count of 2.
            .Count = i + 1
        End With
        Return myMyCommandItemCollection
    End Function
End Module
