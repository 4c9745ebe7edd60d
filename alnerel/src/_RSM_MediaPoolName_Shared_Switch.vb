''' <summary>
''' Fills slot 28 of the shared item table with the Media Pool Name entry on the first call only,
''' guarded by a Static flag that persists between calls, and returns that slot on every call.
''' </summary>
Module _RSM_MediaPoolName_Shared_Switch

    Public Function InitializeRSMMediaPoolNameSharedSwitchData() As MyCommandItem
        ' Slot 28 must already exist in SharedItems.Item before the first call; the same number is
        ' stored as SharedValuesGroupIndex.
        Dim indx As Integer = 28
        Static init As Boolean = True

        If init Then
            MyCommandItem.SharedItems.Item(indx).Index = 0
            MyCommandItem.SharedItems.Item(indx).DisplayName = "Media Pool Name"
            MyCommandItem.SharedItems.Item(indx).Switch = "/m"
            MyCommandItem.SharedItems.Item(indx).SharedValuesGroupIndex = indx
            MyCommandItem.SharedItems.Item(indx).InputControlType = Declarations.InputControlTypeEnum.TextBox
            MyCommandItem.SharedItems.Item(indx).IsRequired = True
            MyCommandItem.SharedItems.Item(indx).ConcatenateTextValueToPrevText = True
            MyCommandItem.SharedItems.Item(indx).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyCommandItem.SharedItems.Item(indx).SyntaxPosition = 2
            init = False
        End If
        Return MyCommandItem.SharedItems.Item(indx)
    End Function

End Module
