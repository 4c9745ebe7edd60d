''' <summary>
''' Fills three slots, each with a switch word and a child option list from the RAID, Simple or
''' Stripe builder, whose size and disk items sit at positions 6 and 7.
''' </summary>
Module Diskpart_Create_Volume
    ''' <summary>
    ''' Builds the three volume kinds, each with its own option list rebuilt on every call.
    ''' </summary>
    Public Function InitializeDiskpartCreateVolumeData() As MyCommandItemCollection
        With InitializeDiskpartCreateVolumeData
            ' Upper bound 2 gives three slots, matching Count = 3.
            ReDim .Item(2)
            .Count = 3
            ' 2. Specify the extraction line
            '****************************************
            .ExtractDataOfSelectedItemOnly = True
            ' Unlike the child lists, this collection sets ExtractDataOfSelectedItemOnly to True
            ' and leaves IsEndOfBranch unset.
            .CurrentlySelectedItemIndex = -1

            '3. materialize each item
            '****************************************
            .Item(0).DisplayName = "RAID"
            .Item(0).Description = "Create a redundant array of independent disks (RAID - 5) volume using three or more specified dynamic disks"
            .Item(0).Switch = "raid"
            ' All three kinds share position 4, so whichever one is chosen fills the same slot in
            ' the line.
            .Item(0).SyntaxPosition = 4
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = InitializeDiskpartCreateVolumeRAIDData()

            .Item(1).DisplayName = "Simple"
            .Item(1).Description = "Create a simple volume on a single dynamic disk"
            .Item(1).Switch = "simple"
            .Item(1).SyntaxPosition = 4
            .Item(1).Index = 1
            ' Only Simple sets ExecuteOnDBLClick, and it is also the only kind whose child list
            ' leaves the disk item optional.
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).SubCommandsCollection = InitializeDiskpartCreateVolumeSimpleData()

            .Item(2).DisplayName = "Stripe"
            .Item(2).Description = "Create a striped volume using two or more specified dynamic disks"
            .Item(2).Switch = "stripe"
            .Item(2).SyntaxPosition = 4
            .Item(2).Index = 2
            .Item(2).SubCommandsCollection = InitializeDiskpartCreateVolumeStripeData()
        End With
    End Function
End Module
