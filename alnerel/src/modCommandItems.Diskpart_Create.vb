''' <summary>
''' Builds the choice list for the create command: partition or volume, each pointing to a nested
''' collection that is built immediately by calling its initializer. Calling this function therefore
''' builds the subtrees for both choices in one pass.
''' </summary>
Module Diskpart_Create
    Public Function InitializeDiskpartCreateData() As MyCommandItemCollection
        With InitializeDiskpartCreateData
            ReDim .Item(1)
            .Count = 2
            ' 2. Specify the extraction line
            '****************************************
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            '3. materialize each item
            '****************************************
            .Item(0).DisplayName = "Partition"
            .Item(0).Description = "Create a partition on a disk"
            .Item(0).Switch = "partition"
            .Item(0).SyntaxPosition = 3
            .Item(0).Index = 0
            ' Neither item sets IsLeaf or ExecuteOnDBLClick, unlike the convert choices; each
            ' leads on to its SubCommandsCollection.
            .Item(0).SubCommandsCollection = InitializeDiskpartCreatePartitionData()

            .Item(1).DisplayName = "Volume"
            .Item(1).Description = "Create a volume on one or more disks"
            .Item(1).Switch = "volume"
            .Item(1).SyntaxPosition = 3
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = InitializeDiskpartCreateVolumeData()
        End With
    End Function
End Module
