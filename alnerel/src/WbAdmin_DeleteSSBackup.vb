''' <summary>
''' Builds and returns a fresh option list of seven entries: three mutually exclusive choices for
''' what to delete, three optional settings, then Help. Each entry starts from
''' InitializeMyCommandItem, receives the next Index and the next syntax position, and is appended
''' by growing Item with ReDim Preserve, so array slot and Index always match. The only shared state
''' is globalNextSyntaxPosition_, which moves up by exactly one per call and is not changed again,
''' however many entries are added. Count is set only after the last append.
''' </summary>
Module WbAdmin_DeleteSSBackup
    ''' <summary>
    ''' Leaf option list for "delete systemstatebackup". One of -keepversions:, -version: and
    ''' -deleteoldest chooses the backups to delete (each excludes the other two); -backuptarget:,
    ''' -machine: and -quiet are optional; Help comes last.
    ''' </summary>
    Public Function InitializeWbAdminDeleteSSBackupData() As MyCommandItemCollection
        InitializeWbAdminDeleteSSBackupData = New MyCommandItemCollection
        InitializeWbAdminDeleteSSBackupData.ExtractDataOfSelectedItemOnly = False
        InitializeWbAdminDeleteSSBackupData.IsEndOfBranch = True
        InitializeWbAdminDeleteSSBackupData.CurrentlySelectedItemIndex = -1
        Dim MyItem As New MyCommandItem
        Dim MyItemIndex As Int32 = -1
        ' Claims this list's base position. If the global is 20 on entry, it becomes 21, and the
        ' seven entries get 22 to 28 because each one adds one before using it.
        globalNextSyntaxPosition_ += 1
        Dim mySyntaxPosition As Int32 = globalNextSyntaxPosition_

        '-----------------------------------------------------------------
        MyItem = InitializeMyCommandItem()
        ' Index and position always advance together, so the first entry gets Index 0 and base
        ' plus one.
        MyItemIndex += 1
        mySyntaxPosition += 1
        MyItem.Index = MyItemIndex
        MyItem.DisplayName = "number of latest backups to keep"
        MyItem.Switch = "-keepversions:"
        ' Concatenation gives "-version:--deleteoldest-", the other two switches each followed by
        ' "-". The three delete choices each list the other two, so the exclusions run both ways.
        MyItem.ExclusiveList = "-version:-" & "-deleteoldest-"
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.ConcatenateTextValueToPrevText = True
        MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve InitializeWbAdminDeleteSSBackupData.Item(MyItemIndex)
        InitializeWbAdminDeleteSSBackupData.Item(MyItemIndex) = MyItem

        '-----------------------------------------------------------------
        MyItem = InitializeMyCommandItem()
        MyItemIndex += 1
        mySyntaxPosition += 1
        MyItem.Index = MyItemIndex
        MyItem.DisplayName = "backup Version to delete (mm/dd/yyyy-hh:mm)"
        MyItem.Switch = "-version:"
        MyItem.ExclusiveList = "-keepversions:-" & "-deleteoldest-"
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        ' Only -version: is auto-quoted among the three delete choices, and -keepversions: is not.
        MyItem.AutoQuote = True
        MyItem.ConcatenateTextValueToPrevText = True
        MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve InitializeWbAdminDeleteSSBackupData.Item(MyItemIndex)
        InitializeWbAdminDeleteSSBackupData.Item(MyItemIndex) = MyItem

        '-----------------------------------------------------------------
        MyItem = InitializeMyCommandItem()
        MyItemIndex += 1
        mySyntaxPosition += 1
        MyItem.Index = MyItemIndex
        MyItem.DisplayName = "delete the oldest system state backup"
        MyItem.Switch = "-deleteoldest"
        MyItem.ExclusiveList = "-keepversions:-" & "-version:-"
        ' A checkbox without ConcatenateTextValueToPrevText, so only the bare switch takes part,
        ' as with -quiet further down.
        MyItem.InputControlType = InputControlTypeEnum.CheckBox
        MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve InitializeWbAdminDeleteSSBackupData.Item(MyItemIndex)
        InitializeWbAdminDeleteSSBackupData.Item(MyItemIndex) = MyItem

        '-----------------------------------------------------------------
        MyItem = InitializeMyCommandItem()
        MyItemIndex += 1
        mySyntaxPosition += 1
        MyItem.Index = MyItemIndex
        MyItem.DisplayName = "storage location holding the backups (volume)"
        MyItem.Switch = "-backuptarget:"
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        MyItem.AutoQuote = True
        MyItem.ConcatenateTextValueToPrevText = True
        MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve InitializeWbAdminDeleteSSBackupData.Item(MyItemIndex)
        InitializeWbAdminDeleteSSBackupData.Item(MyItemIndex) = MyItem

        '-----------------------------------------------------------------
        MyItem = InitializeMyCommandItem()
        MyItemIndex += 1
        mySyntaxPosition += 1
        MyItem.Index = MyItemIndex
        MyItem.DisplayName = "Name of Machine whose backups are deleted"
        MyItem.Switch = "-machine:"
        ' The only entry with a dependency policy, and it names -backuptarget:, the entry just
        ' before it.
        MyItem.DependencyPolicies = "-backuptarget:^14~24"
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.AutoQuote = True
        MyItem.ConcatenateTextValueToPrevText = True
        MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve InitializeWbAdminDeleteSSBackupData.Item(MyItemIndex)
        InitializeWbAdminDeleteSSBackupData.Item(MyItemIndex) = MyItem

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
        ReDim Preserve InitializeWbAdminDeleteSSBackupData.Item(MyItemIndex)
        InitializeWbAdminDeleteSSBackupData.Item(MyItemIndex) = MyItem

        '-------------------------------------
        Dim myHelpItem As New MyCommandItem
        MyItemIndex += 1
        mySyntaxPosition += 1
        myHelpItem.Index = MyItemIndex
        myHelpItem.DisplayName = "Help"
        myHelpItem.Switch = "-?"
        myHelpItem.ExecuteOnDBLClick = True
        myHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        myHelpItem.IsHelpItem = True
        myHelpItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve InitializeWbAdminDeleteSSBackupData.Item(MyItemIndex)
        InitializeWbAdminDeleteSSBackupData.Item(MyItemIndex) = myHelpItem

        ' The last index is 6, so Count is 7.
        InitializeWbAdminDeleteSSBackupData.Count = MyItemIndex + 1
        ' Returns the same collection that was filled through the function-name variable, now with
        ' Count matching the array length.
        Return InitializeWbAdminDeleteSSBackupData

    End Function
End Module
