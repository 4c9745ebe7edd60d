''' <summary>
''' Builds the option list for system state recovery: seven options and a Help entry, each copied
''' into the next array slot with its index and syntax position advanced in step. -showsummary is
''' marked exclusive to all, and the value and flag options for an actual recovery exclude it.
''' -version: and -showsummary are both required and name each other in their dependency policies.
''' Positions come from the shared global counter, which is raised by one on entry. The items then
''' take the positions that follow, which the counter itself never records.
''' </summary>
Module WbAdmin_StartSSRecovery
    ''' <summary>
    ''' Leaf option list for "start systemstaterecovery". Every option except Help lists
    ''' -showsummary as exclusive. Help ends the list as the eighth item.
    ''' </summary>
    Public Function InitializeWbAdminStartSSRecoveryData() As MyCommandItemCollection
        ' The function name serves as the result variable, so every line below fills the
        ' collection that Return hands back.
        InitializeWbAdminStartSSRecoveryData = New MyCommandItemCollection
        InitializeWbAdminStartSSRecoveryData.ExtractDataOfSelectedItemOnly = False
        ' IsEndOfBranch marks this list as a leaf, and none of its items gets a
        ' SubCommandsCollection.
        InitializeWbAdminStartSSRecoveryData.IsEndOfBranch = True
        InitializeWbAdminStartSSRecoveryData.CurrentlySelectedItemIndex = -1
        Dim MyItem As New MyCommandItem
        ' Starting at -1 lets the pre-increment in each block put the first item in slot 0.
        Dim MyItemIndex As Int32 = -1
        ' Called with the global at 4, this makes it 5. The blocks below then number -version: 6
        ' through Help 13, while the global stays at 5.
        globalNextSyntaxPosition_ += 1
        Dim mySyntaxPosiUiton As Int32 = globalNextSyntaxPosition_

        ' Each option block starts from InitializeMyCommandItem(), so no setting carries over from
        ' the previous item. Only Help starts from New.
        MyItem = InitializeMyCommandItem()
        MyItemIndex += 1
        ' The position is raised before it is used, so the first item sits one above the raised
        ' global, not on it.
        mySyntaxPosiUiton += 1
        '-----------------------------------------------------------------
        MyItem.Index = MyItemIndex
        MyItem.DisplayName = "backup Version to recover (mm/dd/yyyy-hh:mm)"
        MyItem.Switch = "-version:"
        ' -version: and -showsummary name each other with the same policy string, and both are
        ' required. Change the pair together so the two sides keep matching.
        MyItem.DependencyPolicies = "-showsummary" & "^" & "14" & _
                                      "~" & "0"
        ' The same "-showsummary" & "-" text is repeated on every option that must not go with the
        ' summary. Keep the spelling identical on all of them.
        MyItem.ExclusiveList = "-showsummary" & "-"

        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.IsRequired = True
        MyItem.AutoQuote = True
        MyItem.ConcatenateTextValueToPrevText = True   ' it means performing text addings without adding space between elements  
        MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = mySyntaxPosiUiton
        ReDim Preserve InitializeWbAdminStartSSRecoveryData.Item(MyItemIndex)
        ' Assigning MyItem fills the slot that ReDim Preserve has just added, so after each block
        ' the array length equals MyItemIndex + 1.
        InitializeWbAdminStartSSRecoveryData.Item(MyItemIndex) = MyItem
        '-------------------------------------------------------------------------------------------------
        MyItem = InitializeMyCommandItem()
        MyItemIndex += 1
        mySyntaxPosiUiton += 1
        MyItem.Index = MyItemIndex
        MyItem.DisplayName = "show summary of last system state recovery "
        MyItem.Switch = "-showsummary"
        MyItem.DependencyPolicies = "-version:" & "^" & "14" & _
                              "~" & "0"
        ' ExclusiveToAll marks the exclusion from this item's side. The other items mark it from
        ' theirs through ExclusiveList.
        MyItem.ExclusiveToAll = True
        MyItem.InputControlType = InputControlTypeEnum.CheckBox
        ' This is both required and a flag, the only required item here that takes no value.
        MyItem.IsRequired = True
        MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = mySyntaxPosiUiton
        ReDim Preserve InitializeWbAdminStartSSRecoveryData.Item(MyItemIndex)
        InitializeWbAdminStartSSRecoveryData.Item(MyItemIndex) = MyItem

        '----------------------------------------------------------
        MyItem = InitializeMyCommandItem()
        MyItemIndex += 1
        mySyntaxPosiUiton += 1
        MyItem.Index = MyItemIndex
        MyItem.DisplayName = "storage location containing backup  (volume /NetworkShare)"
        ' -backuptarget: sits one position before -machine:, the item whose dependency policy
        ' names it.
        MyItem.Switch = "-backuptarget:"
        MyItem.ExclusiveList = "-showsummary" & "-"
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        ' A folder picked in this dialog fills the value, and -recoverytarget: below uses the same
        ' dialog type.
        MyItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        MyItem.AutoQuote = True
        MyItem.ConcatenateTextValueToPrevText = True
        MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = mySyntaxPosiUiton
        ReDim Preserve InitializeWbAdminStartSSRecoveryData.Item(MyItemIndex)
        InitializeWbAdminStartSSRecoveryData.Item(MyItemIndex) = MyItem

        '-------------------------------------------------------------------------------------------------
        MyItem = InitializeMyCommandItem()
        MyItemIndex += 1
        mySyntaxPosiUiton += 1
        MyItem.Index = MyItemIndex
        MyItem.DisplayName = "Name of Machine to recover "
        MyItem.Switch = "-machine:"
        ' This keeps the same dependency on -backuptarget: as the full-system recovery list, with
        ' the summary exclusion added.
        MyItem.DependencyPolicies = "-backuptarget:" & "^" & "14" & _
                                      "~" & "24"
        MyItem.ExclusiveList = "-showsummary" & "-"
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.AutoQuote = True
        MyItem.ConcatenateTextValueToPrevText = True
        MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = mySyntaxPosiUiton
        ReDim Preserve InitializeWbAdminStartSSRecoveryData.Item(MyItemIndex)
        InitializeWbAdminStartSSRecoveryData.Item(MyItemIndex) = MyItem
        '--------------------------------------------------------------------------------------
        MyItem = InitializeMyCommandItem()
        MyItemIndex += 1
        mySyntaxPosiUiton += 1
        MyItem.Index = MyItemIndex
        MyItem.DisplayName = "directory to restore to"
        ' Among the recovery lists shown, -recoverytarget: appears only in this one, not in the
        ' full-system list.
        MyItem.Switch = "-recoverytarget:"
        MyItem.ExclusiveList = "-showsummary" & "-"
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        MyItem.AutoQuote = True
        MyItem.ConcatenateTextValueToPrevText = True
        MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = mySyntaxPosiUiton
        ReDim Preserve InitializeWbAdminStartSSRecoveryData.Item(MyItemIndex)
        InitializeWbAdminStartSSRecoveryData.Item(MyItemIndex) = MyItem
        '---------------------------------------------------------------------------
        MyItem = InitializeMyCommandItem()
        MyItemIndex += 1
        mySyntaxPosiUiton += 1
        MyItem.Index = MyItemIndex
        MyItem.DisplayName = "perform authoritative restore of SYSVOL "
        ' -authsysvol and -quiet are CheckBox flags, and neither sets AutoQuote or
        ' ConcatenateTextValueToPrevText, unlike the value options above.
        MyItem.Switch = "-authsysvol"
        MyItem.ExclusiveList = "-showsummary" & "-"
        MyItem.InputControlType = InputControlTypeEnum.CheckBox
        MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = mySyntaxPosiUiton
        ReDim Preserve InitializeWbAdminStartSSRecoveryData.Item(MyItemIndex)
        InitializeWbAdminStartSSRecoveryData.Item(MyItemIndex) = MyItem

        '--------------------------------------------------------------------------------
        MyItem = InitializeMyCommandItem()
        MyItemIndex += 1
        mySyntaxPosiUiton += 1
        MyItem.Index = MyItemIndex
        MyItem.DisplayName = "run command without prompts"
        MyItem.Switch = "-quiet"
        MyItem.ExclusiveList = "-showsummary" & "-"
        MyItem.InputControlType = InputControlTypeEnum.CheckBox
        MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = mySyntaxPosiUiton
        ReDim Preserve InitializeWbAdminStartSSRecoveryData.Item(MyItemIndex)
        InitializeWbAdminStartSSRecoveryData.Item(MyItemIndex) = MyItem

        '-------------------------------------
        Dim myitem2 As MyCommandItem
        '-------------------------------------
        myitem2 = New MyCommandItem
        MyItemIndex += 1
        mySyntaxPosiUiton += 1
        myitem2.Index = MyItemIndex
        myitem2.DisplayName = "Help"
        ' Unlike every other option in this list, Help carries no ExclusiveList.
        myitem2.Switch = "-?"
        ' Help is the only item here with ExecuteOnDBLClick and IsHelpItem set. Its colour comes
        ' from the help colour global instead of the group one.
        myitem2.ExecuteOnDBLClick = True
        myitem2.PermanentBgColor = globalHelpItemBackgroundColoR_
        myitem2.IsHelpItem = True
        ' As the eighth item, Help takes the last position, which is the raised global plus eight.
        myitem2.SyntaxPosition = mySyntaxPosiUiton
        ReDim Preserve InitializeWbAdminStartSSRecoveryData.Item(MyItemIndex)
        InitializeWbAdminStartSSRecoveryData.Item(MyItemIndex) = myitem2

        ' The last index is 7, so Count is 8.
        InitializeWbAdminStartSSRecoveryData.Count = MyItemIndex + 1
        ' On return the global still holds the value raised on entry, one more than the caller
        ' had.
        Return InitializeWbAdminStartSSRecoveryData

    End Function
End Module
