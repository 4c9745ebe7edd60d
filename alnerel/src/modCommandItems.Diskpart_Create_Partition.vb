''' <summary>
''' Builds the choice list of partition types for the create-partition command. Each of the five
''' types gets a description, switch, SyntaxPosition 4, double-click execution and its own parameter
''' collection, built at once by the matching initializer. Those five collections all set
''' IsEndOfBranch, so this is the last choice level before parameters.
''' </summary>
Module Diskpart_Create_Partition
    Public Function InitializeDiskpartCreatePartitionData() As MyCommandItemCollection
        With InitializeDiskpartCreatePartitionData
            ' Upper bound 4 holds indexes 0 to 4, matching Count = 5 and the Index values assigned
            ' below.
            ReDim .Item(4)
            .Count = 5
            ' 2. Specify the extraction line
            '****************************************
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            '3. materialize each item
            '****************************************
            .Item(0).DisplayName = "EFI"
            .Item(0).Description = "On Itanium-based computers, create an Extensible Firmware Interface (EFI) system partition on a GUID Partition Table (GPT) disk"
            .Item(0).Switch = "efi"
            ' Position 4 sits between the create command's choices at 3 and the parameter items at
            ' 6 and above, leaving 5 unused in this branch.
            .Item(0).SyntaxPosition = 4
            .Item(0).Index = 0
            .Item(0).ExecuteOnDBLClick = True
            ' An item can both execute on double-click and own a sub-collection; here every type
            ' does both, unlike the leaf-only convert choices.
            .Item(0).SubCommandsCollection = InitializeDiskpartCreatePartitionEFIData()

            .Item(1).DisplayName = "Extended"
            .Item(1).Description = "Create an extended partition on the disk with focus"
            .Item(1).Switch = "extended"
            .Item(1).SyntaxPosition = 4
            .Item(1).Index = 1
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).SubCommandsCollection = InitializeDiskpartCreatePartitionExtendedData()

            .Item(2).DisplayName = "Logical"
            .Item(2).Description = "Create a logical partition in an extended partition"
            .Item(2).Switch = "logical"
            .Item(2).SyntaxPosition = 4
            .Item(2).Index = 2
            .Item(2).ExecuteOnDBLClick = True
            .Item(2).SubCommandsCollection = InitializeDiskpartCreatePartitionLogicalData()

            .Item(3).DisplayName = "MSR"
            .Item(3).Description = "Create a Microsoft Reserved (MSR) partition on a GUID Partition Table (GPT) disk"
            .Item(3).Switch = "msr"
            .Item(3).SyntaxPosition = 4
            .Item(3).Index = 3
            .Item(3).ExecuteOnDBLClick = True
            .Item(3).SubCommandsCollection = InitializeDiskpartCreatePartitionMSRData()

            .Item(4).DisplayName = "Primary"
            .Item(4).Description = "Create a primary partition on the basic disk with focus"
            .Item(4).Switch = "primary"
            .Item(4).SyntaxPosition = 4
            .Item(4).Index = 4
            .Item(4).ExecuteOnDBLClick = True
            .Item(4).SubCommandsCollection = InitializeDiskpartCreatePartitionPrimaryData()
        End With
    End Function
End Module
