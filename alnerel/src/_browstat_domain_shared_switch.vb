''' <summary>
''' Builds the shared Domain field only on the first call, by filling slot 42 of
''' MyCommandItem.SharedItems. Every call then returns that same slot, so each Browstat command that
''' has a domain field starts from one entry.
''' </summary>
Module _Browstat_Domain_Shared_Switch

    Function InitializeBrowstatDomainSharedSwitchData() As MyCommandItem
        ' This flag starts True and is cleared after the first fill. Because it is Static, it
        ' keeps its value across calls, so the setup runs once per process.
        Static mHasBeenExecuted As Boolean = True   ' Controls initialization
        Dim mIndex As Integer = 42
        ' *****************
        ' * Build Once Only
        ' *****************
        If mHasBeenExecuted Then
            ' Domain (shared item)
            MyCommandItem.SharedItems.Item(mIndex).Index = 0
            MyCommandItem.SharedItems.Item(mIndex).DisplayName = "Domain"
            ' The group index is set to the slot number, 42, which ties this item to its own
            ' shared entry.
            MyCommandItem.SharedItems.Item(mIndex).SharedValuesGroupIndex = mIndex
            MyCommandItem.SharedItems.Item(mIndex).InputControlType = InputControlTypeEnum.TextBox
            MyCommandItem.SharedItems.Item(mIndex).IsRequired = True
            MyCommandItem.SharedItems.Item(mIndex).PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            MyCommandItem.SharedItems.Item(mIndex).SyntaxPosition = 4     '# syntax position indicator
            mHasBeenExecuted = False
        End If
        ' The slot is returned on every call, the first one included.
        InitializeBrowstatDomainSharedSwitchData = MyCommandItem.SharedItems.Item(mIndex)
    End Function

End Module
