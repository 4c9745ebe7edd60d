''' <summary>
''' Builds the six-entry menu shown at the third syntax position of the HTTP command. Each entry
''' carries its display text, its switch text and its own index. Add, Delete and Show each hold a
''' nested collection built by another initializer, so calling this function also builds those whole
''' subtrees. Dump, Flush log buffer and Help are instead marked to run on double-click. The
''' collection extracts only the selected entry's data and starts with no entry selected.
''' </summary>
Module Netsh_HTTP

  Public Function InitializeNetshHTTPData() As MyCommandItemCollection
    Dim mci As New MyCommandItemCollection
    mci.ExtractDataOfSelectedItemOnly = True
    mci.CurrentlySelectedItemIndex = -1

    Dim i As Integer = -1
    Dim synPos As Integer = 3
    ' Each entry first grows the array by one slot with ReDim Preserve, so i always names the slot
    ' whose fields are being set.
    i += 1
    ReDim Preserve mci.Item(i)
    mci.Item(i).DisplayName = "Add"
    mci.Item(i).FullName = "Add Configuration Entry"
    mci.Item(i).SyntaxPosition = synPos
    mci.Item(i).Switch = "add"
    mci.Item(i).Index = i
    mci.Item(i).SubCommandsCollection = InitializeNetshHTTPAddData()

    i += 1
    ReDim Preserve mci.Item(i)
    mci.Item(i).DisplayName = "Delete"
    mci.Item(i).FullName = "Delete Configuration Entry"
    mci.Item(i).SyntaxPosition = synPos
    mci.Item(i).Switch = "delete"
    mci.Item(i).Index = i
    mci.Item(i).SubCommandsCollection = InitializeNetshHTTPDeleteData()

    i += 1
    ReDim Preserve mci.Item(i)
    mci.Item(i).DisplayName = "Dump"
    mci.Item(i).SyntaxPosition = synPos
    mci.Item(i).Switch = "dump"
    mci.Item(i).Index = i
    mci.Item(i).ExecuteOnDBLClick = True

    i += 1
    ReDim Preserve mci.Item(i)
    mci.Item(i).DisplayName = "Flush log buffer"
    mci.Item(i).FullName = "Flush Internal Buffers for Log Files"
    mci.Item(i).SyntaxPosition = synPos
    mci.Item(i).Switch = "flush logbuffer"
    mci.Item(i).Index = i
    mci.Item(i).ExecuteOnDBLClick = True

    i += 1
    ReDim Preserve mci.Item(i)
    mci.Item(i).DisplayName = "Help"
    mci.Item(i).SyntaxPosition = synPos
    mci.Item(i).Switch = "help"
    mci.Item(i).Index = i
    mci.Item(i).ExecuteOnDBLClick = True

    i += 1
    ReDim Preserve mci.Item(i)
    mci.Item(i).DisplayName = "Show"
    mci.Item(i).SyntaxPosition = synPos
    mci.Item(i).Switch = "show"
    mci.Item(i).Index = i
    mci.Item(i).SubCommandsCollection = InitializeNetshHTTPShowData()

    ' Count is taken from the last index: six entries leave i at 5, so Count is 6.
    mci.Count = i + 1
    Return mci
  End Function
End Module
