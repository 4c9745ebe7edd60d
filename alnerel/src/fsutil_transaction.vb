' Builds the transaction menu level: Commit, File info, List, Query, Roll back and Help. Like the
' other branch levels, it raises globalNextSyntaxPosition_ while its children are built and lowers
' it again before returning. Commit and Roll back share one child builder. List has no child
' collection and is run by double-click.
Imports ComponentBusinessLogic
Module FSUtil_Transaction
    Public Function InitializeFSUtilTransactionData() As MyCommandItemCollection
        Dim myMyCommandItemCollection As New MyCommandItemCollection
        myMyCommandItemCollection.ExtractDataOfSelectedItemOnly = True
        myMyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim i As Integer = -1
        ' Worked example: if the global is 2 on entry, it becomes 3. Every item at this level gets
        ' SyntaxPosition 3. The commit builder then reads 3, so its GUID item gets 4 and its Help
        ' item gets 5.
        globalNextSyntaxPosition_ += 1
        With myMyCommandItemCollection
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Commit"
            .Item(i).Description = "Commit a specified transaction"
            .Item(i).Switch = "commit"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeFSUtilTransactionCommitData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "File info"
            .Item(i).Description = "Display transaction information for a specific file"
            .Item(i).Switch = "fileinfo"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeFSUtilTransactionFileInfoData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "List"
            .Item(i).Description = "Display currently running transactions"
            .Item(i).Switch = "list"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            ' List takes no arguments, so it is marked to run on double-click instead of opening a
            ' deeper level.
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).Index = i
            'Specify no sub commands collection at this level

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Query"
            .Item(i).Description = "Display information on a specified transaction"
            .Item(i).Switch = "query"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeFSUtilTransactionQueryData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Roll back"
            .Item(i).Description = "Rollback a specified transaction"
            .Item(i).Switch = "rollback"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Index = i
            ' Calling the commit builder a second time gives Roll back its own collection with the
            ' same single GUID argument.
            .Item(i).SubCommandsCollection = InitializeFSUtilTransactionCommitData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Help"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Switch = ""
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).Index = i

            ' Six entries end with i at 5, so Count is 6.
            .Count = i + 1
        End With
        ' Without this decrement, every level built after this one would start one position too
        ' far along.
        globalNextSyntaxPosition_ -= 1
        Return myMyCommandItemCollection
    End Function
End Module
