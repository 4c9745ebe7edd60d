''' <summary>
''' Builds the choice list for the convert command: four targets, each a leaf with a description and
''' a single-word switch, executable on double-click. Unlike the parameter collections, it sets
''' ExtractDataOfSelectedItemOnly to True and never sets IsEndOfBranch, and no item has a
''' SubCommandsCollection.
''' </summary>
Module Diskpart_Convert
    Public Function InitializeDiskpartConvertData() As MyCommandItemCollection
        With InitializeDiskpartConvertData
            ' Here the array is sized before Count is set; the order does not matter since the two
            ' assignments are independent, but upper bound 3 must stay Count - 1.
            ReDim .Item(3)
            .Count = 4
            ' 2. Specify the extraction line
            '****************************************
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            '3. materialize each item
            '****************************************
            .Item(0).DisplayName = "Basic"
            .Item(0).Description = "Convert an empty dynamic disk into a basic disk"
            .Item(0).Switch = "basic"
            ' All four choices share SyntaxPosition 3, lower than the 4 and above used by
            ' parameter items in the other collections.
            .Item(0).SyntaxPosition = 3
            .Item(0).Index = 0
            .Item(0).ExecuteOnDBLClick = True
            .Item(0).IsLeaf = True

            .Item(1).DisplayName = "Dynamic"
            .Item(1).Description = "Convert a basic disk into a dynamic disk"
            .Item(1).Switch = "dynamic"
            .Item(1).SyntaxPosition = 3
            .Item(1).Index = 1
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).IsLeaf = True

            .Item(2).DisplayName = "GPT"
            .Item(2).Description = "Convert an empty basic disk with the master boot record (MBR) partition style into a basic disk with the GUID partition table (GPT) partition style"
            .Item(2).Switch = "gpt"
            .Item(2).SyntaxPosition = 3
            .Item(2).Index = 2
            .Item(2).ExecuteOnDBLClick = True
            .Item(2).IsLeaf = True

            .Item(3).DisplayName = "MBR"
            .Item(3).Description = "Convert an empty basic disk with the GUID Partition Table (GPT) partition style into a basic disk with the master boot record (MBR) partition style"
            .Item(3).Switch = "mbr"
            .Item(3).SyntaxPosition = 3
            .Item(3).Index = 3
            .Item(3).ExecuteOnDBLClick = True
            .Item(3).IsLeaf = True
        End With
    End Function
End Module
