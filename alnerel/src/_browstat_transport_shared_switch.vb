''' <summary>
''' Builds the shared Transport field once by filling slot 41 of MyCommandItem.SharedItems, then
''' returns that slot on every call. It works the same way as the Domain helper but uses its own
''' flag and slot, so the two shared fields never overwrite each other.
''' </summary>
Module _Browstat_Transport_Shared_Switch

    Function InitializeBrowstatTransportSharedSwitchData() As MyCommandItem
        ' This Static flag is True only until the first fill. Later calls skip the setup block
        ' entirely.
        Static mHasBeenExecuted As Boolean = True   ' Controls initialization
        Dim mIndex As Integer = 41
        ' *****************
        ' *Build Once Only
        ' *****************
        If mHasBeenExecuted Then
            ' transport (shared item)
            MyCommandItem.SharedItems.Item(mIndex).Index = 0
            MyCommandItem.SharedItems.Item(mIndex).DisplayName = "Transport"
            MyCommandItem.SharedItems.Item(mIndex).SharedValuesGroupIndex = mIndex
            MyCommandItem.SharedItems.Item(mIndex).InputControlType = InputControlTypeEnum.TextBox
            MyCommandItem.SharedItems.Item(mIndex).IsRequired = True
            MyCommandItem.SharedItems.Item(mIndex).PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            ' Each Browstat builder sets SyntaxPosition again from its own counter after fetching
            ' this item, so this 3 stays only where a caller keeps it.
            MyCommandItem.SharedItems.Item(mIndex).SyntaxPosition = 3 '# syntax position indicator
            mHasBeenExecuted = False
        End If
        InitializeBrowstatTransportSharedSwitchData = MyCommandItem.SharedItems.Item(mIndex)
    End Function

End Module
