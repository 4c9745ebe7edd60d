' Builds the two-choice "add" menu (plex or tpgroup) and attaches to each choice a parameter list
' built by a child initializer. Each child advances the shared counter globalNextSyntaxPosition_.
' Both choices take the same SyntaxPosition, so the counter is put back to that value before each
' child runs.
Imports alnerel.CommandItemChoice
Module DiskRAID_Add
    Public Function InitializeDiskRAIDAddData() As MyCommandItemCollection
        Dim temp As New MyCommandItemCollection
        temp.ExtractDataOfSelectedItemOnly = True
        temp.CurrentlySelectedItemIndex = -1

        Dim i As Integer = -1
        Dim Spos As Integer = -1
        globalNextSyntaxPosition_ += 1

        Spos = globalNextSyntaxPosition_
        i += 1
        ' Items are added one at a time: i is bumped, then ReDim Preserve grows the array to i
        ' while keeping earlier entries.
        globalNextSyntaxPosition_ = Spos

        ReDim Preserve temp.Item(i)
        temp.Item(i).DisplayName = "plex"
        temp.Item(i).FullName = "Add plex to the currently selected LUN"
        temp.Item(i).SyntaxPosition = Spos
        temp.Item(i).Switch = "plex"
        temp.Item(i).Index = i
        temp.Item(i).SubCommandsCollection = DiskRAID_Add_Plex.InitializeDiskRAIDAddPlexData

        i += 1
        ' Undoes the plex initializer's bump so the tpgroup children are numbered from the same
        ' base. Example: with the counter at 5 on entry, both choices get 6, each child's two
        ' items get 8 and 9, and the counter ends at 7.
        globalNextSyntaxPosition_ = Spos

        ReDim Preserve temp.Item(i)
        temp.Item(i).DisplayName = "TP group "
        temp.Item(i).FullName = "Add target portal number to the currently selected iSCSI target portal group"
        temp.Item(i).SyntaxPosition = Spos
        temp.Item(i).Switch = "tpgroup"
        temp.Item(i).Index = i
        temp.Item(i).SubCommandsCollection = DiskRAID_Add_TPGroup.InitializeDiskRAIDAddTPGroupData

        ' i is the last filled index, so Count is one more.
        temp.Count = i + 1
        Return temp
    End Function
End Module
