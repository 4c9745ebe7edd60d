''' <summary>
''' Builds the branch collection for a DiskRAID CHAP target command with set and remember choices,
''' whose subcollections come from the target initializers in disk_raid_chap_target.vb. It resets
''' the global counter before each child just as the initiator branch does. It stores each choice's
''' long text in fullName rather than description.
''' </summary>
Module DiskRAID_Chap_Target
    Public Function InitializeDiskRAIDChapTargetData() As MyCommandItemCollection
        Dim myCmdCol As New MyCommandItemCollection
        With myCmdCol
            ' VB names are case-insensitive, so ExtractDataOfSelectedItemOnly is the same member
            ' the other collections set as extractDataOfSelectedItemOnly.
            .ExtractDataOfSelectedItemOnly = True
            .currentlySelectedItemIndex = -1
            Dim count As Integer = -1
            globalNextSyntaxPosition_ += 1
            Dim itemSyntaxPosition As Integer = globalNextSyntaxPosition_
            count += 1
            globalNextSyntaxPosition_ = itemSyntaxPosition
            ReDim Preserve .item(count)
            .item(count).displayName = "Set"
            .item(count).fullName = "Set the shared secret in the local iSCSI initiator service used for mutual CHAP authentication when the initiator authenticates the target"
            .item(count).syntaxPosition = itemSyntaxPosition
            .item(count).switch = "set"

            .item(count).index = count
            .item(count).subCommandsCollection = InitializeDiskRAIDChapTargetSetData()
            count += 1
            ' Resetting the global before the second nested call gives
            ' InitializeDiskRAIDChapTargetRememberData the same base that
            ' InitializeDiskRAIDChapTargetSetData got, so both leaf lists number their items
            ' identically.
            globalNextSyntaxPosition_ = itemSyntaxPosition
            ReDim Preserve .item(count)
            .item(count).displayName = "remember "
            .item(count).fullName = "Communicate the CHAP secret of an iSCSI target to the local iSCSI initiator service so that the initiator service can use the secret in order to authenticate itself to the target during CHAP authentication"
            .item(count).syntaxPosition = itemSyntaxPosition
            .item(count).switch = "remember"

            .item(count).index = count
            .item(count).subCommandsCollection = InitializeDiskRAIDChapTargetRememberData()
            .count = count + 1
        End With
        Return myCmdCol
    End Function
End Module
