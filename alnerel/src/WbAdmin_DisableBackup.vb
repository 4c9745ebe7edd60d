''' <summary>
''' Builds the option list for a leaf command, advancing the shared global syntax-position counter
''' once per call so that both items sit after positions that earlier builders handed out.
''' </summary>
Module WbAdmin_DisableBackup
    ''' <summary>
    ''' Leaf option list shared by "disable backup", "stop job" and "delete catalog": each takes
    ''' only -quiet, then Help. Two items taking the two positions after the raised global counter.
    ''' </summary>
    Public Function InitializeWbAdminDisableBackupData() As MyCommandItemCollection
        InitializeWbAdminDisableBackupData = New MyCommandItemCollection
        InitializeWbAdminDisableBackupData.ExtractDataOfSelectedItemOnly = False
        InitializeWbAdminDisableBackupData.IsEndOfBranch = True
        ' -1 means no item is selected when the list is first built.
        InitializeWbAdminDisableBackupData.CurrentlySelectedItemIndex = -1
        Dim MyItem As New MyCommandItem
        ' Starts at -1, so -quiet lands at index 0 and Help at index 1.
        Dim MyItemIndex As Int32 = -1
        ' Raised once per call, not once per item. Example: if the counter is 4 on entry, it
        ' becomes 5, -quiet gets 6 and Help gets 7.
        globalNextSyntaxPosition_ += 1
        Dim mySyntaxPosition As Int32 = globalNextSyntaxPosition_

        '-----------------------------------------------------------------
        MyItem = InitializeMyCommandItem()
        MyItemIndex += 1
        mySyntaxPosition += 1
        MyItem.Index = MyItemIndex
        MyItem.DisplayName = "run command without prompts"
        MyItem.Switch = "-quiet"
        MyItem.InputControlType = InputControlTypeEnum.CheckBox
        MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = mySyntaxPosition
        ' ReDim Preserve grows the array by one slot and keeps the items already stored. The slot
        ' must exist before the assignment.
        ReDim Preserve InitializeWbAdminDisableBackupData.Item(MyItemIndex)
        InitializeWbAdminDisableBackupData.Item(MyItemIndex) = MyItem

        '-------------------------------------
        Dim myHelpItem As New MyCommandItem
        ' Help is built with New rather than InitializeMyCommandItem, so it receives none of that
        ' function's defaults.
        MyItemIndex += 1
        mySyntaxPosition += 1
        myHelpItem.Index = MyItemIndex
        myHelpItem.DisplayName = "Help"
        myHelpItem.Switch = "-?"
        myHelpItem.ExecuteOnDBLClick = True
        myHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        myHelpItem.IsHelpItem = True
        myHelpItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve InitializeWbAdminDisableBackupData.Item(MyItemIndex)
        InitializeWbAdminDisableBackupData.Item(MyItemIndex) = myHelpItem

        ' The last index is 1, so Count is 2.
        InitializeWbAdminDisableBackupData.Count = MyItemIndex + 1
        Return InitializeWbAdminDisableBackupData

    End Function
End Module
