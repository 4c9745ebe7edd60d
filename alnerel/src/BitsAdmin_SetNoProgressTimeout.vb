''' <summary>
''' Builds the fields for the no-progress timeout switch. It adds the three shared items, then one
''' required text box for the timeout at syntax position 6. The value is not auto-quoted. The array
''' grows one slot per item, and the collection is the end of its branch.
''' </summary>
Module BitsAdmin_SetNoProgressTimeout

    Public Function InitializeBitsAdminSetNoProgressTimeoutData() As MyCommandItemCollection

        With InitializeBitsAdminSetNoProgressTimeoutData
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
            ' The job item takes position 5 from this counter; the raw-return and no-wrap items
            ' keep their shared builders' positions.
            mySyntaxPos += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd) = _BitsAdmin_Job_Shared_Switch.InitializeBitsAdminJobSharedSwitchData
            .Item(myInd).Index = myInd
            .Item(myInd).SyntaxPosition = mySyntaxPos
            myItem = InitializeMyCommandItem()
            myInd += 1
            mySyntaxPos += 1
            myItem.Index = myInd
            myItem.DisplayName = "Timeout"
            myItem.IsRequired = True
            myItem.InputControlType = InputControlTypeEnum.TextBox
            myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' 4 raised twice gives 6, placing the timeout right after the job.
            myItem.SyntaxPosition = mySyntaxPos
            ReDim Preserve .Item(myInd)
            .Item(myInd) = myItem
            ' Four items fill slots 0 to 3, so Count is 4.
            .Count = myInd + 1
        End With
    End Function

End Module
