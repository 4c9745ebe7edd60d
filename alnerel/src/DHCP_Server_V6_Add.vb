''' <summary>
''' Builds the menu collection for the add command with four entries: "class", "option def", "scope"
''' and "Help". Each of the first three carries a child collection built by another initializer, and
''' the option def and scope initializers appear below. Help carries no child collection but is set
''' to run on double-click.
''' </summary>
Module DHCP_Server_V6_Add
    Public Function InitializeNetshDHCPServerV6AddData() As MyCommandItemCollection
        Dim MyNetshDHCPServerV6Add As New MyCommandItemCollection
        With MyNetshDHCPServerV6Add
            ' True here, while every child collection built below sets it False.
            .ExtractDataOfSelectedItemOnly = True
            ' -1 lies below the first item index, which is 0.
            .CurrentlySelectedItemIndex = -1
            Dim itemIndex As Integer = -1

            ' All four entries share syntax position 7, and the fields inside the option def and
            ' scope collections start at 8.
            Dim xOffsetItemIndex As Integer = 7

            itemIndex += 1
            ' ReDim Preserve grows the array to itemIndex + 1 slots and keeps the earlier entries,
            ' so it must come after the increment.
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex).DisplayName = "class"
            .Item(itemIndex).SyntaxPosition = xOffsetItemIndex
            .Item(itemIndex).Switch = "class"
            .Item(itemIndex).Index = itemIndex
            .Item(itemIndex).SubCommandsCollection = InitializeNetshDHCPServerV6AddClassData()

            itemIndex += 1
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex).DisplayName = "option def"
            .Item(itemIndex).SyntaxPosition = xOffsetItemIndex
            .Item(itemIndex).Switch = "optiondef"
            .Item(itemIndex).Index = itemIndex
            .Item(itemIndex).SubCommandsCollection = InitializeNetshDHCPServerV6AddOptiondefData()

            itemIndex += 1
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex).DisplayName = "scope"
            .Item(itemIndex).SyntaxPosition = xOffsetItemIndex
            .Item(itemIndex).Switch = "scope"
            .Item(itemIndex).Index = itemIndex
            .Item(itemIndex).SubCommandsCollection = InitializeNetshDHCPServerV6AddScopeData()

            itemIndex += 1
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex).DisplayName = "Help"
            .Item(itemIndex).SyntaxPosition = xOffsetItemIndex
            .Item(itemIndex).Switch = "help"
            .Item(itemIndex).Index = itemIndex
            .Item(itemIndex).ExecuteOnDBLClick = True

            ' Count comes from the last index, so 3 + 1 gives 4 entries. It has to be set after
            ' the final entry or it will fall behind the array.
            .Count = itemIndex + 1
        End With
        Return MyNetshDHCPServerV6Add
    End Function


End Module
