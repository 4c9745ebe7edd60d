''' <summary>
''' Builds the input-item collection for a backup command: a text box with a folder browser for the
''' backup target, a quiet check box, and a help item last. Items are appended one array slot at a
''' time with ReDim Preserve, and syntax positions continue from the shared
''' globalNextSyntaxPosition_, which each call raises by one.
''' </summary>
Module WbAdmin_StartSSBackup
    Public Function InitializeWbAdminStartSSBackupData() As MyCommandItemCollection
        InitializeWbAdminStartSSBackupData = New MyCommandItemCollection
        InitializeWbAdminStartSSBackupData.ExtractDataOfSelectedItemOnly = False
        InitializeWbAdminStartSSBackupData.IsEndOfBranch = True
        InitializeWbAdminStartSSBackupData.CurrentlySelectedItemIndex = -1
        Dim MyItem As New MyCommandItem
        Dim MyItemIndex As Int32 = -1
        ' With the counter at 5 beforehand it becomes 6, and the three items take positions 7, 8
        ' and 9; the local copy is not written back.
        globalNextSyntaxPosition_ += 1
        Dim mySyntaxPosiUiton As Int32 = globalNextSyntaxPosition_

        MyItem = InitializeMyCommandItem()
        MyItemIndex += 1
        mySyntaxPosiUiton += 1
        '-----------------------------------------------------------------
        MyItem.Index = MyItemIndex
        MyItem.DisplayName = "storage location to save backup  (volume / GUID-based )"
        MyItem.Switch = "-backuptarget:"
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        MyItem.AutoQuote = True
        MyItem.ConcatenateTextValueToPrevText = True
        MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = mySyntaxPosiUiton
        ' The array must be grown before the store, since it holds only MyItemIndex slots until
        ' this ReDim.
        ReDim Preserve InitializeWbAdminStartSSBackupData.Item(MyItemIndex)
        InitializeWbAdminStartSSBackupData.Item(MyItemIndex) = MyItem

        '-----------------------------------------------------------------

        MyItem = InitializeMyCommandItem()
        MyItemIndex += 1
        mySyntaxPosiUiton += 1
        MyItem.Index = MyItemIndex
        MyItem.DisplayName = "run command without prompts"
        MyItem.Switch = "-quiet"
        MyItem.InputControlType = InputControlTypeEnum.CheckBox
        MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = mySyntaxPosiUiton
        ReDim Preserve InitializeWbAdminStartSSBackupData.Item(MyItemIndex)
        InitializeWbAdminStartSSBackupData.Item(MyItemIndex) = MyItem

        '-------------------------------------
        Dim myitem2 As MyCommandItem
        '-------------------------------------
        myitem2 = New MyCommandItem
        MyItemIndex += 1
        mySyntaxPosiUiton += 1
        myitem2.Index = MyItemIndex
        myitem2.DisplayName = "Help"
        myitem2.Switch = "-?"
        myitem2.ExecuteOnDBLClick = True
        myitem2.PermanentBgColor = globalHelpItemBackgroundColoR_
        myitem2.IsHelpItem = True
        myitem2.SyntaxPosition = mySyntaxPosiUiton
        ReDim Preserve InitializeWbAdminStartSSBackupData.Item(MyItemIndex)
        InitializeWbAdminStartSSBackupData.Item(MyItemIndex) = myitem2

        ' Three items end at index 2, so Count is 3.
        InitializeWbAdminStartSSBackupData.Count = MyItemIndex + 1
        Return InitializeWbAdminStartSSBackupData

    End Function
End Module
