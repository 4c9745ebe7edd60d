''' <summary>
''' Builds the branch collection for a DiskRAID CHAP initiator command with two choices, set and
''' remember, each carrying a subcollection built by a nested initializer. Both choices share one
''' syntax position. The global counter is reset to it before each nested call, so each
''' subcollection numbers its items from the same base.
''' </summary>
Module DiskRAID_Chap_Initiator
    Public Function InitializeDiskRAIDChapInitiatorData() As MyCommandItemCollection
        Dim myCmdCol As New MyCommandItemCollection
        With myCmdCol
            ' This branch sets extractDataOfSelectedItemOnly to True, whereas the leaf lists it
            ' holds set it to False and mark isEndOfBranch.
            .extractDataOfSelectedItemOnly = True
            .currentlySelectedItemIndex = -1
            Dim count As Integer = -1
            globalNextSyntaxPosition_ += 1
            Dim itemSyntaxPosition As Integer = globalNextSyntaxPosition_
            count += 1
            ' For the first choice the global already equals itemSyntaxPosition. The same reset
            ' before the second choice undoes whatever the first nested initializer did to the
            ' counter.
            globalNextSyntaxPosition_ = itemSyntaxPosition
            ReDim Preserve .item(count)
            .item(count).displayName = "Set"
            .item(count).description = "Set the shared secret in the local iSCSI initiator service used for mutual CHAP authentication when the initiator authenticates the target"
            .item(count).syntaxPosition = itemSyntaxPosition
            .item(count).switch = "set"

            .item(count).index = count
            ' The nested initializer runs at this assignment, after syntaxPosition is stored, so
            ' it reads the global counter as just reset.
            .item(count).subCommandsCollection = InitializeDiskRAIDChapInitiatorSetData()
            count += 1
            globalNextSyntaxPosition_ = itemSyntaxPosition
            ReDim Preserve .item(count)
            .item(count).displayName = "remember "
            .item(count).description = "Communicate the CHAP secret of an iSCSI target to the local iSCSI initiator service so that the initiator service can use the secret in order to authenticate itself to the target during CHAP authentication"
            .item(count).syntaxPosition = itemSyntaxPosition
            .item(count).switch = "remember"

            .item(count).index = count
            .item(count).subCommandsCollection = InitializeDiskRAIDChapInitiatorRememberData()
            .count = count + 1
        End With
        Return myCmdCol
    End Function
End Module
