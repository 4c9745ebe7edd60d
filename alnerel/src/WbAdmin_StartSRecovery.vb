''' <summary>
''' Builds the input-item collection for a backup recovery command: text boxes for version, backup
''' location, machine name and disks to exclude, four check-box switches, and a help item last. Each
''' item gets the next array index and the next syntax position, then is appended by growing the
''' Item array one slot with ReDim Preserve. Positions start just above the shared
''' globalNextSyntaxPosition_, which each call raises by one, so results depend on how often it was
''' raised before. Two items carry dependency policies naming an earlier item's switch, and Count is
''' set last from the final index.
''' </summary>
Module WbAdmin_StartSRecovery
    Public Function InitializeWbAdminStartSRecoveryData() As MyCommandItemCollection
        InitializeWbAdminStartSRecoveryData = New MyCommandItemCollection
        InitializeWbAdminStartSRecoveryData.ExtractDataOfSelectedItemOnly = False
        InitializeWbAdminStartSRecoveryData.IsEndOfBranch = True
        InitializeWbAdminStartSRecoveryData.CurrentlySelectedItemIndex = -1
        Dim MyItem As New MyCommandItem
        Dim MyItemIndex As Int32 = -1
        ' Raising the shared counter before copying it means the first item lands two above its
        ' old value: if it was 5, it becomes 6 and the nine items take positions 7 through 15.
        globalNextSyntaxPosition_ += 1
        ' Only this local copy advances below; the global is not written back, so a call leaves it
        ' one higher, not nine.
        Dim mySyntaxPosiUiton As Int32 = globalNextSyntaxPosition_

        ' Every block keeps this order: new item, bump index and position together, set fields,
        ' ReDim Preserve to the new index, then store; storing before the ReDim would index past
        ' the array's end.
        MyItem = InitializeMyCommandItem()
        MyItemIndex += 1
        mySyntaxPosiUiton += 1
        '-----------------------------------------------------------------
        MyItem.Index = MyItemIndex
        MyItem.DisplayName = "backup Version to recover (mm/dd/yyyy-hh:mm)"
        MyItem.Switch = "-version:"
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        ' The only item in this command marked as required.
        MyItem.IsRequired = True
        MyItem.AutoQuote = True
        MyItem.ConcatenateTextValueToPrevText = True   ' it means performing text addings without adding space between elements  
        MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = mySyntaxPosiUiton
        ReDim Preserve InitializeWbAdminStartSRecoveryData.Item(MyItemIndex)
        InitializeWbAdminStartSRecoveryData.Item(MyItemIndex) = MyItem
        '-------------------------------------------------------------------------------------------------
        MyItem = InitializeMyCommandItem()
        MyItemIndex += 1
        mySyntaxPosiUiton += 1
        MyItem.Index = MyItemIndex
        MyItem.DisplayName = "storage location containing backup  (volume /NetworkShare)"
        MyItem.Switch = "-backuptarget:"
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        MyItem.AutoQuote = True
        MyItem.ConcatenateTextValueToPrevText = True
        MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = mySyntaxPosiUiton
        ReDim Preserve InitializeWbAdminStartSRecoveryData.Item(MyItemIndex)
        InitializeWbAdminStartSRecoveryData.Item(MyItemIndex) = MyItem
        '------------------------------------------------------------------------------------------
        MyItem = InitializeMyCommandItem()
        MyItemIndex += 1
        mySyntaxPosiUiton += 1
        MyItem.Index = MyItemIndex
        MyItem.DisplayName = "Name of Machine to recover "
        MyItem.Switch = "-machine:"
        ' Refers to the item above through its exact switch text "-backuptarget:", followed by 14
        ' and 24 joined with ^ and ~.
        MyItem.DependencyPolicies = "-backuptarget:" & "^" & "14" & _
                                                      "~" & "24"
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.AutoQuote = True
        MyItem.ConcatenateTextValueToPrevText = True
        MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = mySyntaxPosiUiton
        ReDim Preserve InitializeWbAdminStartSRecoveryData.Item(MyItemIndex)
        InitializeWbAdminStartSRecoveryData.Item(MyItemIndex) = MyItem

        '--------------------------------------------------------------------------------------
        MyItem = InitializeMyCommandItem()
        MyItemIndex += 1
        mySyntaxPosiUiton += 1
        MyItem.Index = MyItemIndex
        MyItem.DisplayName = "restore All Volumes"
        MyItem.Switch = "-restoreallvolumes"
        ' Check-box items carry a bare switch with no colon and set neither AutoQuote nor
        ' ConcatenateTextValueToPrevText, keeping whatever InitializeMyCommandItem gives them.
        MyItem.InputControlType = InputControlTypeEnum.CheckBox
        MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = mySyntaxPosiUiton
        ReDim Preserve InitializeWbAdminStartSRecoveryData.Item(MyItemIndex)
        InitializeWbAdminStartSRecoveryData.Item(MyItemIndex) = MyItem
        '---------------------------------------------------------------------------------------

        MyItem = InitializeMyCommandItem()
        MyItemIndex += 1
        mySyntaxPosiUiton += 1
        MyItem.Index = MyItemIndex
        MyItem.DisplayName = "restore Disk configuration"
        MyItem.Switch = "-recreatedisks"
        MyItem.InputControlType = InputControlTypeEnum.CheckBox
        MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = mySyntaxPosiUiton
        ReDim Preserve InitializeWbAdminStartSRecoveryData.Item(MyItemIndex)
        InitializeWbAdminStartSRecoveryData.Item(MyItemIndex) = MyItem

        '----------------------------------------------------------------
        MyItem = InitializeMyCommandItem()
        MyItemIndex += 1
        mySyntaxPosiUiton += 1
        MyItem.Index = MyItemIndex
        MyItem.DisplayName = "Disks to exclude from restoration"
        MyItem.Switch = "-excludedisks:"
        ' Same policy form as the machine item, here pointing at the "-recreatedisks" check box
        ' just above.
        MyItem.DependencyPolicies = "-recreatedisks" & "^" & "14" & _
                                                      "~" & "24"
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        MyItem.AutoQuote = True
        MyItem.ConcatenateTextValueToPrevText = True
        MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = mySyntaxPosiUiton
        ReDim Preserve InitializeWbAdminStartSRecoveryData.Item(MyItemIndex)
        InitializeWbAdminStartSRecoveryData.Item(MyItemIndex) = MyItem

        '-------------------------------------------------------------
        MyItem = InitializeMyCommandItem()
        MyItemIndex += 1
        mySyntaxPosiUiton += 1
        MyItem.Index = MyItemIndex
        MyItem.DisplayName = "skipBadClusterChecking for recovery disks"
        MyItem.Switch = "-skipbadclustercheck"
        MyItem.InputControlType = InputControlTypeEnum.CheckBox
        MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = mySyntaxPosiUiton
        ReDim Preserve InitializeWbAdminStartSRecoveryData.Item(MyItemIndex)
        InitializeWbAdminStartSRecoveryData.Item(MyItemIndex) = MyItem


        '-----------------------------------------------------------

        MyItem = InitializeMyCommandItem()
        MyItemIndex += 1
        mySyntaxPosiUiton += 1
        MyItem.Index = MyItemIndex
        MyItem.DisplayName = "run command without prompts"
        MyItem.Switch = "-quiet"
        MyItem.InputControlType = InputControlTypeEnum.CheckBox
        MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = mySyntaxPosiUiton
        ReDim Preserve InitializeWbAdminStartSRecoveryData.Item(MyItemIndex)
        InitializeWbAdminStartSRecoveryData.Item(MyItemIndex) = MyItem


        '-------------------------------------
        Dim myitem2 As MyCommandItem
        '-------------------------------------
        myitem2 = New MyCommandItem
        MyItemIndex += 1
        ' Still takes the next position, so help sits after every option, at 15 in the example
        ' above.
        mySyntaxPosiUiton += 1
        myitem2.Index = MyItemIndex
        myitem2.DisplayName = "Help"
        myitem2.Switch = "-?"
        myitem2.ExecuteOnDBLClick = True
        myitem2.PermanentBgColor = globalHelpItemBackgroundColoR_
        myitem2.IsHelpItem = True
        myitem2.SyntaxPosition = mySyntaxPosiUiton
        ReDim Preserve InitializeWbAdminStartSRecoveryData.Item(MyItemIndex)
        InitializeWbAdminStartSRecoveryData.Item(MyItemIndex) = myitem2

        ' Count is one past the last index: nine items end at index 8, giving 9, which matches the
        ' array length.
        InitializeWbAdminStartSRecoveryData.Count = MyItemIndex + 1
        Return InitializeWbAdminStartSRecoveryData

    End Function
End Module
