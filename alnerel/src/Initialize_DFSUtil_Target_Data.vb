' Builds the top target menu, whose siblings lead to the info, add and remove field lists, plus
' Help. The menu items sit one position above the global on entry. The three leaf builders each
' copy the raised global into their own counter and never change it, so only this function moves
' the global.
Option Explicit On
Option Strict On
Module Initialize_DFSUtil_Target_Data

    ''' <summary>
    ''' Top-level target menu with View Info, Add, Remove and Help. Each sub-builder runs while
    ''' globalNextSyntaxPosition_ is raised, so its fields are numbered from this level's depth.
    ''' </summary>
    Function InitializeDFSUtilTargetData() As MyCommandItemCollection
        Dim myCommandItemCollectioN_ As MyCommandItemCollection = Nothing
        With myCommandItemCollectioN_
            .ExtractDataOfSelectedItemOnly = True   'do not extract data from subitems. Primary command - has no decendants
            .CurrentlySelectedItemIndex = -1
            Dim indeX As Integer = -1
            ' Example: entering at 2 gives the menu items position 3. The Add list then numbers
            ' its fields 4 and 5, Restore 6 and Help 7, while the Remove list uses 4, 5 and 6.
            globalNextSyntaxPosition_ += 1

            indeX += 1
            ReDim Preserve .Item(indeX)
            .Item(indeX).DisplayName = "View Info"
            .Item(indeX).Description = "Display information about a folder target (link target) or namespace server (root target)"
            .Item(indeX).SyntaxPosition = globalNextSyntaxPosition_
            .Item(indeX).Switch = ""
            .Item(indeX).Index = indeX
            .Item(indeX).SubCommandsCollection = InitializeDFSUtilTargetInfoData()

            indeX += 1
            ReDim Preserve .Item(indeX)
            .Item(indeX).DisplayName = "Add"
            .Item(indeX).Description = "Add a new folder target"
            .Item(indeX).SyntaxPosition = globalNextSyntaxPosition_
            .Item(indeX).Switch = "add"
            .Item(indeX).Index = indeX
            .Item(indeX).SubCommandsCollection = InitializeDFSUtilTargetAddData()

            indeX += 1
            ReDim Preserve .Item(indeX)
            .Item(indeX).DisplayName = "Remove"
            .Item(indeX).Description = "Remove a folder target"
            .Item(indeX).SyntaxPosition = globalNextSyntaxPosition_
            .Item(indeX).Switch = "remove"
            .Item(indeX).Index = indeX
            .Item(indeX).SubCommandsCollection = InitializeDFSUtilTargetRemoveData()

            indeX += 1
            ReDim Preserve .Item(indeX)
            .Item(indeX).DisplayName = "Help"
            .Item(indeX).SyntaxPosition = globalNextSyntaxPosition_
            .Item(indeX).Switch = "/?"
            .Item(indeX).ExecuteOnDBLClick = True
            .Item(indeX).Index = indeX
            ' This decrement must follow the last sub-builder call, so none of them sees the lower
            ' depth. Setting Count afterwards does not depend on the global.
            globalNextSyntaxPosition_ -= 1
            .Count = indeX + 1
        End With
        Return myCommandItemCollectioN_
    End Function

End Module
