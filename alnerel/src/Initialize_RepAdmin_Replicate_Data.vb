''' <summary>
''' Builds the three-entry replicate menu; each entry carries a switch, a description and a nested
''' collection returned by its own builder. globalNextSyntaxPosition_ is raised by one on entry and
''' lowered by one before return. Every entry and every nested builder called in between therefore
''' sees the raised value, while the caller gets its own value back.
''' </summary>
Module Initialize_RepAdmin_Replicate_Data

    Public Function InitializeRepAdminReplicateData() As MyCommandItemCollection

        Dim oItem As MyCommandItem
        Dim RetCode As MyCommandItemCollection

        RetCode = New MyCommandItemCollection
        ' True here, as in the other menus, and IsEndOfBranch is left unset.
        RetCode.ExtractDataOfSelectedItemOnly = True
        RetCode.CurrentlySelectedItemIndex = -1

        oItem = New MyCommandItem

        Dim counter As Integer = -1

        ' The raise has to come before the three sub-collection builders run, because they are
        ' called while it is in effect. For example, an entry value of 5 becomes 6, and all three
        ' entries take position 6.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1

        '//------------------------------------------------------------------------------------------
        oItem = InitializeMyCommandItem()
        counter = counter + 1

        oItem.Index = counter
        oItem.DisplayName = "Partition"
        oItem.Description = "Start a replication event for the directory partition between the source and destination domain controllers"
        oItem.Switch = "/replicate"
        oItem.SubCommandsCollection = InitializeRepAdminReplicatePartitionData()
        oItem.SyntaxPosition = globalNextSyntaxPosition_

        ReDim Preserve RetCode.Item(counter)
        RetCode.Item(counter) = oItem

        '//------------------------------------------------------------------------------------------
        oItem = InitializeMyCommandItem()
        counter = counter + 1

        oItem.Index = counter
        oItem.DisplayName = "Single object"
        oItem.Description = "Replicate a single object between any two domain controllers that have partitions in common"
        oItem.Switch = "/replsingleobj"
        oItem.SubCommandsCollection = InitializeRepAdminReplicateSingleObjData()
        oItem.SyntaxPosition = globalNextSyntaxPosition_

        ReDim Preserve RetCode.Item(counter)
        RetCode.Item(counter) = oItem

        '//------------------------------------------------------------------------------------------
        oItem = InitializeMyCommandItem()
        counter = counter + 1

        oItem.Index = counter
        oItem.DisplayName = "RODC password"
        oItem.Description = "Trigger replication of passwords for specified user(s) from the source (Hub DC) to one or more Read Only Domain controllers."
        oItem.Switch = "/rodcpwdrepl"
        oItem.SubCommandsCollection = InitializeRepAdminRODCPasswordReplData()
        oItem.SyntaxPosition = globalNextSyntaxPosition_

        ReDim Preserve RetCode.Item(counter)
        RetCode.Item(counter) = oItem

        RetCode.Count = counter + 1

        ' Undoes the raise at the top so the caller sees its original value; Count was set to 3
        ' just above.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ - 1

        Return RetCode

    End Function

End Module
