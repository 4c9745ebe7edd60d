''' <summary>
''' Builds the top-level choice list for the query command. Four sibling items each carry a
''' plain-word Switch and a child collection built by its own initializer, and a final Help item
''' uses /?. The shared counter globalNextSyntaxPosition_ is raised once and saved in itemSyntaxPos,
''' and every sibling gets that same SyntaxPosition. Each child initializer raises the shared
''' counter again, so the counter is set back to the saved value before every sibling, and each
''' child starts from the same base. ExtractDataOfSelectedItemOnly is True here, while the child
''' collections set it False and mark themselves IsEndOfBranch.
''' </summary>
Friend Module Query

    Public Function InitializeQueryData() As MyCommandItemCollection
        With InitializeQueryData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            Dim arrayItemIndex As Integer = -1
            Dim itemSyntaxPos As Integer
            ' Example: entering with the counter at 4, it becomes 5, and all five siblings get
            ' SyntaxPosition 5.
            globalNextSyntaxPosition_ += 1
            itemSyntaxPos = globalNextSyntaxPosition_
            arrayItemIndex += 1
            globalNextSyntaxPosition_ = itemSyntaxPos
            ReDim Preserve .Item(arrayItemIndex)
            'start writing the command string
            .Item(arrayItemIndex).DisplayName = "process"
            .Item(arrayItemIndex).FullName = "Display information about processes that are running on a terminal server"
            .Item(arrayItemIndex).SyntaxPosition = itemSyntaxPos
            .Item(arrayItemIndex).Switch = "process"
            .Item(arrayItemIndex).Index = arrayItemIndex
            .Item(arrayItemIndex).ExecuteOnDBLClick = True
            ' Called with the counter at 5, InitializeQueryProcessData raises it to 6 and numbers
            ' its own items 7, 8, 9 and 10 (Help last), leaving the counter at 6.
            .Item(arrayItemIndex).SubCommandsCollection = InitializeQueryProcessData()
            'end writing the command string

            arrayItemIndex += 1
            ' Without this reset the session child would start from 6 instead of 5, and its items
            ' would be numbered one higher than the process child's.
            globalNextSyntaxPosition_ = itemSyntaxPos
            ReDim Preserve .Item(arrayItemIndex)
            'start writing the command string
            .Item(arrayItemIndex).DisplayName = "session"
            .Item(arrayItemIndex).FullName = "Display information about sessions on a terminal server"
            .Item(arrayItemIndex).SyntaxPosition = itemSyntaxPos
            .Item(arrayItemIndex).Switch = "session"
            .Item(arrayItemIndex).Index = arrayItemIndex
            .Item(arrayItemIndex).ExecuteOnDBLClick = True
            .Item(arrayItemIndex).SubCommandsCollection = InitializeQuerySessionData()
            'end writing the command string

            arrayItemIndex += 1
            globalNextSyntaxPosition_ = itemSyntaxPos
            ReDim Preserve .Item(arrayItemIndex)
            'start writing the command string
            .Item(arrayItemIndex).DisplayName = "terminal servers"
            .Item(arrayItemIndex).FullName = "Display a list of all terminal servers on the network"
            .Item(arrayItemIndex).SyntaxPosition = itemSyntaxPos
            .Item(arrayItemIndex).Switch = "termserver"
            .Item(arrayItemIndex).Index = arrayItemIndex
            .Item(arrayItemIndex).ExecuteOnDBLClick = True
            .Item(arrayItemIndex).SubCommandsCollection = InitializeQueryTerminalServersData()
            'end writing the command string

            arrayItemIndex += 1
            globalNextSyntaxPosition_ = itemSyntaxPos
            ReDim Preserve .Item(arrayItemIndex)
            'start writing the command string
            .Item(arrayItemIndex).DisplayName = "user"
            .Item(arrayItemIndex).FullName = "Display information about user sessions on a terminal server"
            .Item(arrayItemIndex).SyntaxPosition = itemSyntaxPos
            .Item(arrayItemIndex).Switch = "user"
            .Item(arrayItemIndex).Index = arrayItemIndex
            .Item(arrayItemIndex).ExecuteOnDBLClick = True
            .Item(arrayItemIndex).SubCommandsCollection = InitializeQueryUserData()
            'end writing the command string

            arrayItemIndex += 1
            ' Help gets no child collection or FullName, so the reset just before it has no child
            ' call to undo.
            globalNextSyntaxPosition_ = itemSyntaxPos
            ReDim Preserve .Item(arrayItemIndex)
            'start writing the command string
            .Item(arrayItemIndex).DisplayName = "Help"
            .Item(arrayItemIndex).SyntaxPosition = itemSyntaxPos
            .Item(arrayItemIndex).Switch = "/?"
            .Item(arrayItemIndex).Index = arrayItemIndex
            .Item(arrayItemIndex).ExecuteOnDBLClick = True
            'end writing the command string
            .Count = arrayItemIndex + 1

        End With
    End Function
End Module
