''' <summary>
''' Builds the choice list for the delete command: disk, partition and volume, all executable on
''' double-click at SyntaxPosition 3. Disk and partition each lead to a one-item override parameter
''' list built at once by its initializer, while volume is a leaf with no sub-collection.
''' </summary>
Module Diskpart_Delete
    Public Function InitializeDiskpartDeleteData() As MyCommandItemCollection
        With InitializeDiskpartDeleteData
            ' Upper bound 2 gives indexes 0 to 2, matching Count = 3.
            ReDim .Item(2)
            .Count = 3
            ' 2. Specify the extraction line
            '****************************************
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            '3. materialize each item
            '****************************************
            .Item(0).DisplayName = "Disk"
            .Item(0).Description = "Delete a missing dynamic disk from the list of disks"
            .Item(0).Switch = "disk"
            .Item(0).SyntaxPosition = 3
            .Item(0).Index = 0
            .Item(0).ExecuteOnDBLClick = True
            .Item(0).SubCommandsCollection = InitializeDiskpartDeleteDiskData()

            ' Only the disk choice sets a Description; partition and volume leave it at its
            ' default.
            .Item(1).DisplayName = "Partition"
            .Item(1).Switch = "partition"
            .Item(1).SyntaxPosition = 3
            .Item(1).Index = 1
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).SubCommandsCollection = InitializeDiskpartDeletePartitionData()

            .Item(2).DisplayName = "Volume"
            .Item(2).Switch = "volume"
            .Item(2).SyntaxPosition = 3
            .Item(2).Index = 2
            .Item(2).ExecuteOnDBLClick = True
            .Item(2).IsLeaf = True
        End With
    End Function
End Module
