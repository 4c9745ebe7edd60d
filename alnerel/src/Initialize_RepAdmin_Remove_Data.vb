''' <summary>
''' Builds the menu level that offers two alternative remove operations, lingering objects and
''' sources, each with its own parameter sub-list from a nested initializer. It raises
''' globalNextSyntaxPosition_ by one while those sub-lists are built and lowers it again before
''' returning. The nested lists therefore number their items from the raised value, and the caller
''' sees the global unchanged.
''' </summary>
Module Initialize_RepAdmin_Remove_Data
    Public Function InitializeRepAdminRemoveData() As MyCommandItemCollection
        Dim CmdItms As New MyCommandItemCollection
        With CmdItms
            .ExtractDataOfSelectedItemOnly = True

            .CurrentlySelectedItemIndex = -1

        End With
        Dim NewCmdItem As New MyCommandItem
        Dim iIndex As Integer = -1
        With CmdItms

            ' For example, entering with the global at 3, both switches below get 4, the
            ' lingering-objects parameters start at 5 and its help item gets 4. The decrement at
            ' the end restores 3.
            globalNextSyntaxPosition_ += 1

            '////////////////////////////////////////////////
            NewCmdItem = InitializeMyCommandItem()
            iIndex += 1
            NewCmdItem.Index = iIndex
            NewCmdItem.DisplayName = "Lingering objects"
            NewCmdItem.Description = "Remove lingering objects - an object stored in Active " _
            & "Dircetory that has seen, deleted and garbage collected by a reference DC but " _
            & "continues to incorrectly exist on direct or transitive replication partners " _
            & "DC's that have not inbound replicated knowledge of the objects deletion " _
            & "within tombstone lifetime number of days."
            NewCmdItem.Switch = "/removelingeringobjects"
            NewCmdItem.SubCommandsCollection = _
            InitializeRepAdminRemoveLingeringObjectsData()
            NewCmdItem.SyntaxPosition = globalNextSyntaxPosition_
            ReDim Preserve .Item(iIndex)
            .Item(iIndex) = NewCmdItem

            '////////////////////////////////////////////////////
            NewCmdItem = InitializeMyCommandItem()
            iIndex += 1
            NewCmdItem.Index = iIndex
            NewCmdItem.DisplayName = "Sources"
            NewCmdItem.Description = "Remove all replication links for a naming context"
            NewCmdItem.Switch = "/removesources"
            NewCmdItem.SubCommandsCollection = _
            InitializeRepAdminRemoveSourcesData()
            NewCmdItem.SyntaxPosition = globalNextSyntaxPosition_
            ReDim Preserve .Item(iIndex)
            .Item(iIndex) = NewCmdItem

            .Count = iIndex + 1
            globalNextSyntaxPosition_ -= 1

        End With
        Return CmdItms
    End Function
End Module
