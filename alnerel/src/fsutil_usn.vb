' Builds the USN menu level of five commands, each holding a child collection from its own
' builder. Unlike the tiering and transaction levels, it fixes the array size up front and uses
' literal indexes. It hard-codes SyntaxPosition 3 and does not touch globalNextSyntaxPosition_.
' Its child builders continue from literal positions starting at 4. This level has no Help entry.
Imports ComponentBusinessLogic
Module FSUtil_USN
    Public Function InitializeFSUtilUSNData() As MyCommandItemCollection
        Dim myMyCommandItemCollection As New MyCommandItemCollection
        With myMyCommandItemCollection
            ' ReDim .Item(4) gives slots 0 through 4, which matches the Count of 5. Adding a
            ' command means changing both values together.
            ReDim .Item(4)
            .Count = 5
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .Item(0).DisplayName = "Create journal"
            .Item(0).Description = "Create a USN change journal"
            .Item(0).Switch = "createjournal"
            ' This literal 3 must stay one below the first argument position (4) that each USN
            ' child builder hard-codes. Otherwise the parent and its arguments would fall out of
            ' order.
            .Item(0).SyntaxPosition = 3
            .Item(0).Index = 0
            ' The child collections are built immediately and stored on each item. This happens
            ' when this function runs, not when the command is selected.
            .Item(0).SubCommandsCollection = InitializeFSUtilUSNCreateJournalData()
            .Item(1).DisplayName = "Delete journal"
            .Item(1).Description = "Delete or disable an active USN change journal"
            .Item(1).Switch = "deletejournal"
            .Item(1).SyntaxPosition = 3
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = InitializeFSUtilUSNDeleteJournalData()
            .Item(2).DisplayName = "Enumerate data"
            .Item(2).Description = "Enumerate and list the change journal entries between two specified boundaries"
            .Item(2).Switch = "enumdata"
            .Item(2).SyntaxPosition = 3
            .Item(2).Index = 2
            .Item(2).SubCommandsCollection = InitializeFSUtilUSNEnumerateDataData()
            .Item(3).DisplayName = "Query journal"
            .Item(3).Description = "Query a volume's USN data to gather information about the current change journal, its records, and its capacity"
            .Item(3).Switch = "queryjournal"
            .Item(3).SyntaxPosition = 3
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = InitializeFSUtilUSNQueryJournalData()
            .Item(4).DisplayName = "Read data"
            .Item(4).Description = "Read the USN data for a file"
            .Item(4).Switch = "readdata"
            .Item(4).SyntaxPosition = 3
            .Item(4).Index = 4
            .Item(4).SubCommandsCollection = InitializeFSUtilUSNReadDataData()
        End With
        Return myMyCommandItemCollection
    End Function
End Module
