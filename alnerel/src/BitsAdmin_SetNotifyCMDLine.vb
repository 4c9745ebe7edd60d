''' <summary>
''' Builds the fields for the notify command-line switch. It adds the three shared items, then two
''' required, auto-quoted text boxes: the program, which also has a file-open browse type, and its
''' parameters. Index and SyntaxPosition rise together, so the program is at slot 3 and position 6,
''' and the parameters are at slot 4 and position 7. The collection is the end of its branch.
''' </summary>
Module BitsAdmin_SetNotifyCMDLine

    Public Function InitializeBitsAdminSetNotifyCMDLineData() As MyCommandItemCollection

        With InitializeBitsAdminSetNotifyCMDLineData
            .ExtractDataOfSelectedItemOnly = False 'because it doesn't have any sub commands of its own
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim myItem As New MyCommandItem
            Dim myInd As Integer = -1
            Dim mySyntaxPos As Integer = 4
            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd) = _BitsAdmin_RawReturn_Shared_Switch.InitializeBitsAdminRawReturnSharedSwitchData
            .Item(myInd).Index = myInd
            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd) = _BitsAdmin_NoWrap_Shared_Switch.InitializeBitsAdminNoWrapSharedSwitchData
            .Item(myInd).Index = myInd
            myInd += 1
            ' The job item takes position 5; the two fields after it get 6 and 7.
            mySyntaxPos += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd) = _BitsAdmin_Job_Shared_Switch.InitializeBitsAdminJobSharedSwitchData
            .Item(myInd).Index = myInd
            .Item(myInd).SyntaxPosition = mySyntaxPos
            myItem = InitializeMyCommandItem()
            myInd += 1
            mySyntaxPos += 1
            myItem.Index = myInd
            myItem.DisplayName = "Program Name"
            myItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            myItem.IsRequired = True
            myItem.InputControlType = InputControlTypeEnum.TextBox
            myItem.AutoQuote = True
            myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myItem.SyntaxPosition = mySyntaxPos
            ReDim Preserve .Item(myInd)
            .Item(myInd) = myItem
            ' myItem is reloaded before the second field so that the program field's browse type
            ' is not part of the parameters field built from it.
            myItem = InitializeMyCommandItem()
            myInd += 1
            mySyntaxPos += 1
            myItem.Index = myInd
            myItem.DisplayName = "Program Parameters"
            myItem.IsRequired = True
            myItem.InputControlType = InputControlTypeEnum.TextBox
            myItem.AutoQuote = True
            myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myItem.SyntaxPosition = mySyntaxPos
            ReDim Preserve .Item(myInd)
            .Item(myInd) = myItem
            ' Five items fill slots 0 to 4, so Count is 5.
            .Count = myInd + 1
        End With
    End Function
End Module
