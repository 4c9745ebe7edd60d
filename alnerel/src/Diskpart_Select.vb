' Builds the select submenu of disk, partition and volume. Each choice leads to a one-field list
' built here by its own initializer. The choices set no Switch; the switch text, such as "disk=",
' is defined in the child list at position 4. Only the chosen item's data is extracted.
Imports alnerel.CommandItemChoice
Friend Module Diskpart_Select
    Public Function InitializeDiskpartSelectData() As MyCommandItemCollection
        Dim temp As New MyCommandItemCollection
        ReDim temp.Item(2)
        temp.Count = 3
        temp.ExtractDataOfSelectedItemOnly = True
        temp.CurrentlySelectedItemIndex = -1

        temp.Item(0).DisplayName = "Disk"
        temp.Item(0).Description = "Shift the focus to a disk"
        temp.Item(0).SyntaxPosition = 3
        temp.Item(0).Index = 0
        ' Each child list is built during this call, so selecting later reuses an already built
        ' collection.
        temp.Item(0).SubCommandsCollection = Diskpart_Select_Disk.InitializeDiskpartSelectDiskData

        temp.Item(1).DisplayName = "Partition"
        temp.Item(1).Description = "Shift the focus to a Partition"
        temp.Item(1).SyntaxPosition = 3
        temp.Item(1).Index = 1
        temp.Item(1).SubCommandsCollection = Diskpart_Select_Partition.InitializeDiskpartSelectPartitionData

        temp.Item(2).DisplayName = "Volume"
        temp.Item(2).Description = "Shift the focus to a Volume"
        temp.Item(2).SyntaxPosition = 3
        temp.Item(2).Index = 2
        temp.Item(2).SubCommandsCollection = Diskpart_Select_Volume.InitializeDiskpartSelectVolumeData

        Return temp
    End Function
End Module
