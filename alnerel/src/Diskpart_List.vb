' Builds the list submenu with the same three leaves as the detail menu: disk, partition and
' volume, each at position 3 and run on double-click. Only the selected item's data is extracted.
Imports alnerel.CommandItemChoice
Friend Module Diskpart_List
    Public Function InitializeDiskpartListData() As MyCommandItemCollection
        Dim temp As New MyCommandItemCollection
        ' Bound 2 and Count 3 describe the same three slots and must change together.
        ReDim temp.Item(2)
        temp.Count = 3
        temp.ExtractDataOfSelectedItemOnly = True
        temp.CurrentlySelectedItemIndex = -1

        temp.Item(0).DisplayName = "Disk"
        temp.Item(0).Switch = "disk"
        temp.Item(0).SyntaxPosition = 3
        temp.Item(0).Index = 0
        temp.Item(0).ExecuteOnDBLClick = True
        temp.Item(0).IsLeaf = True

        temp.Item(1).DisplayName = "Partition"
        temp.Item(1).Switch = "partition"
        temp.Item(1).SyntaxPosition = 3
        temp.Item(1).Index = 1
        temp.Item(1).ExecuteOnDBLClick = True
        temp.Item(1).IsLeaf = True

        temp.Item(2).DisplayName = "Volume"
        temp.Item(2).Switch = "volume"
        temp.Item(2).SyntaxPosition = 3
        temp.Item(2).Index = 2
        temp.Item(2).ExecuteOnDBLClick = True
        temp.Item(2).IsLeaf = True

        Return temp
    End Function
End Module
