' Builds the item collection for this command from three shared switch initializers: raw return,
' no-wrap and job. Each result is appended to a growing array and stamped with its position, and
' the job switch alone also gets a syntax position.
Option Explicit On
Option Strict On

Module BitsAdmin_GetCompletionTime
    Public Function InitializeBitsAdminGetCompletionTimeData() As MyCommandItemCollection
        Dim NewList As New MyCommandItemCollection
        NewList.ExtractDataOfSelectedItemOnly = False
        NewList.IsEndOfBranch = True
        NewList.CurrentlySelectedItemIndex = -1

        Dim ListItem As New MyCommandItem
        ' Starts at -1 so the first increment yields index 0; after each append it holds the last
        ' valid index.
        Dim IntCollectionCount As Integer = -1
        ' Base position; it is incremented once before the job switch, which therefore receives 5.
        Dim IntMyNodePosition As Integer = 4

        'Start BitsAdmin Main Switch Text (raw Text)
        IntCollectionCount += 1
        ' ReDim Preserve grows the array by one slot and keeps the items already stored.
        ReDim Preserve NewList.Item(IntCollectionCount)
        NewList.Item(IntCollectionCount) = _BitsAdmin_RawReturn_Shared_Switch.InitializeBitsAdminRawReturnSharedSwitchData
        NewList.Item(IntCollectionCount).Index = IntCollectionCount

        'INCLUDE TYPE SWITCH
        IntCollectionCount += 1
        ReDim Preserve NewList.Item(IntCollectionCount)
        NewList.Item(IntCollectionCount) = _BitsAdmin_NoWrap_Shared_Switch.InitializeBitsAdminNoWrapSharedSwitchData
        NewList.Item(IntCollectionCount).Index = IntCollectionCount


        'PATTERN SWITCH (noparamid, since there is only one)
        IntCollectionCount += 1
        IntMyNodePosition += 1
        ReDim Preserve NewList.Item(IntCollectionCount)
        NewList.Item(IntCollectionCount) = _BitsAdmin_Job_Shared_Switch.InitializeBitsAdminJobSharedSwitchData
        NewList.Item(IntCollectionCount).Index = IntCollectionCount
        NewList.Item(IntCollectionCount).SyntaxPosition = IntMyNodePosition

        ' Count is the last index plus one, so 3 here.
        NewList.Count = IntCollectionCount + 1

        Return NewList
    End Function

End Module
