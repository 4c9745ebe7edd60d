''' <summary>
''' Fills the six-entry command list under tree node parentIndeX_ (child 9, then child 1) with the
''' Add, Delete, Dump, Set, Show and Help entries, writing straight into that tree slot. Add,
''' Delete, Set and Show are followed by sibling initializers called with the same parentIndeX_, and
''' Show writes its list back into slot 4 of this array.
''' </summary>
Module IPSecurityDynamic_Dynamic

    Public Function InitializeNetshIPSecurityDynamicData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection

            ' ReDim without Preserve clears the array and gives indices 0 to 5, so it must run
            ' before the sibling calls below, or the list Show stores in slot 4 would be lost.
            ReDim .Item(5)
            .Count = 6
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPSec Dynamic"


            .Item(0).DisplayName = "Add"
            .Item(0).FullName = "Add Policy, Filter, and Actions"
            .Item(0).Switch = "add"
            .Item(0).SyntaxPosition = 5
            .Item(0).Index = 0

            IPSecurity_Dynamic_Add.InitializeNetshIPSecurityDynamicAddData(parentIndeX_)

            .Item(1).DisplayName = "Delete"
            .Item(1).FullName = "Delete Policy, Filter, and Actions"
            .Item(1).Switch = "delete"
            .Item(1).SyntaxPosition = 5
            .Item(1).Index = 1

            IPSecurity_Dynamic_Delete.InitializeNetshIPSecurityDynamicDeleteData(parentIndeX_)

            .Item(2).DisplayName = "Dump"
            .Item(2).Switch = "dump"
            .Item(2).SyntaxPosition = 5
            .Item(2).Index = 2
            .Item(2).ExecuteOnDBLClick = True
            ' Dump alone takes its children from a returned collection rather than from a call
            ' that takes parentIndeX_.
            .Item(2).SubCommandsCollection = Dynamic_Dump.InitializeNetshIPSecurityDynamicDumpData

            .Item(3).DisplayName = "Set"
            .Item(3).FullName = "Modify Policy, Filter, and Actions"
            .Item(3).Switch = "set"
            .Item(3).SyntaxPosition = 5
            .Item(3).Index = 3

            IPSecurity_Dynamic_Set.InitializeNetshIPSecurityDynamicSetData(parentIndeX_)

            .Item(4).DisplayName = "Show"
            .Item(4).FullName = "Show Policy, Filter, and Actions"
            .Item(4).Switch = "show"
            .Item(4).SyntaxPosition = 5
            .Item(4).Index = 4

            IPSecurity_Dynamic_Show.InitializeNetshIPSecurityDynamicShowData(parentIndeX_)

            .Item(5).DisplayName = "Help"
            .Item(5).Switch = "?"
            .Item(5).SyntaxPosition = 5
            .Item(5).Index = 5
            .Item(5).ExecuteOnDBLClick = True


        End With

    End Function

End Module
