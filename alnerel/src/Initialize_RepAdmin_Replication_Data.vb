''' <summary>
''' Builds the two-entry replication menu: its entries hold the auth-mode argument list and the
''' summary sub-collection. globalNextSyntaxPosition_ is raised by one before the nested builders
''' run and lowered again before return. Nested lists therefore number from the raised value, while
''' the caller sees its own value unchanged.
''' </summary>
Module Initialize_RepAdmin_Replication_Data

    Public Function InitializeRepAdminReplicationData() As MyCommandItemCollection

        Dim oItem As MyCommandItem
        Dim RetCode As MyCommandItemCollection

        RetCode = New MyCommandItemCollection
        RetCode.ExtractDataOfSelectedItemOnly = True
        RetCode.CurrentlySelectedItemIndex = -1

        oItem = New MyCommandItem

        Dim counter As Integer = -1

        ' With the global at 2 on entry, it becomes 3. Both entries take position 3, and
        ' InitializeRepAdminReplicationAuthModeData, called inside this window, numbers its
        ' arguments from 4.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1

        '//------------------------------------------------------------------------------------------
        oItem = InitializeMyCommandItem()
        counter = counter + 1

        oItem.Index = counter
        oItem.DisplayName = "Auth mode"
        oItem.FullName = "Authentication mode"
        oItem.Description = "Modify or display the replication authentication mode in use by an ADAM configuration set."
        oItem.Switch = "/replauthmode"
        oItem.SubCommandsCollection = InitializeRepAdminReplicationAuthModeData()
        oItem.SyntaxPosition = globalNextSyntaxPosition_

        ReDim Preserve RetCode.Item(counter)
        RetCode.Item(counter) = oItem

        '//____________________________________________________________________
        oItem = InitializeMyCommandItem()
        counter = counter + 1

        oItem.Index = counter
        oItem.DisplayName = "Summary"
        oItem.Description = "quickly and concisely summarize the replication state and relative health of a forest"
        oItem.Switch = "/replsummary"
        ' Only the Summary entry is flagged ExecuteOnDBLClick in this menu.
        oItem.ExecuteOnDBLClick = True
        oItem.SubCommandsCollection = InitializeRepAdminReplSummaryData()
        oItem.SyntaxPosition = globalNextSyntaxPosition_

        ReDim Preserve RetCode.Item(counter)
        RetCode.Item(counter) = oItem

        RetCode.Count = counter + 1

        ' Restores the entry value, 2 in the example, after both nested builders have returned;
        ' Count is 2.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ - 1

        Return RetCode

    End Function

End Module
