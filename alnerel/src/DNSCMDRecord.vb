''' <summary>
''' Builds the two-way DNSCMD Record menu, whose Add and Delete items each point to a sub-collection
''' built by another module, so one call constructs the whole record subtree.
''' </summary>
Module DNSCMDRecord
    Public Function InitializeDNSCMDRecordData() As MyCommandItemCollection

        With InitializeDNSCMDRecordData

            ' Upper bound 1 gives exactly the two slots that Count declares.
            ReDim .Item(1)
            .Count = 2

            ' True here, unlike the leaf menus, which set it False.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1 'Initial or default value
            .ParentName = "DNSCMD Record"

            .Item(0).DisplayName = "Add"
            .Item(0).SyntaxPosition = 4 'should be more than 3
            .Item(0).Switch = "/recordadd"

            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = DNSCMDRecordAdd.InitializeDNSCMDRecordAddData

            .Item(1).DisplayName = "Delete"
            .Item(1).Switch = "/recorddelete"
            .Item(1).SyntaxPosition = 4 'should be more than 3
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = DNSCMDRecordDeleteData.InitializeDNSCMDRecordDeleteData


        End With

    End Function
End Module
