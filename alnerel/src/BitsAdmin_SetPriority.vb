''' <summary>
''' Builds the fields of the priority command in the order they take in the command line. Each field
''' is added by growing the Item array one slot with ReDim Preserve and storing that slot in its
''' Index, so Index always equals the array position. The two shared switches take no SyntaxPosition
''' here, only the job and the priority do.
''' </summary>
Module BitsAdmin_SetPriority

    ''' <summary>
    ''' Fields for /setpriority: the shared switches, the job at position 5 and the priority at 6.
    ''' </summary>
    Public Function InitializeBitsAdminSetPriorityData() As MyCommandItemCollection

        With InitializeBitsAdminSetPriorityData
            .ExtractDataOfSelectedItemOnly = False 'because it doesn't have any sub commands of its own
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim myItem As New MyCommandItem
            Dim myInd As Integer = -1
            ' Starts below the first positional field and is raised just before the job and the
            ' priority, giving 5 and then 6.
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
            mySyntaxPos += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd) = _BitsAdmin_Job_Shared_Switch.InitializeBitsAdminJobSharedSwitchData
            .Item(myInd).Index = myInd
            .Item(myInd).SyntaxPosition = mySyntaxPos
            ' The priority field starts from InitializeMyCommandItem's values rather than from the
            ' New MyCommandItem above.
            myItem = InitializeMyCommandItem()
            myInd += 1
            mySyntaxPos += 1
            myItem.Index = myInd
            myItem.DisplayName = "Priority"
            ' An upper bound of 3 gives four entries, matching Count = 4.
            ReDim myItem.ComboBoxItems.Item(3)
            myItem.ComboBoxItems.Count = 4
            myItem.ComboBoxItems.Item(0).DisplayName = "Foreground"
            myItem.ComboBoxItems.Item(0).Switch = "FOREGROUND"
            myItem.ComboBoxItems.Item(1).DisplayName = "High"
            myItem.ComboBoxItems.Item(1).Switch = "HIGH"
            myItem.ComboBoxItems.Item(2).DisplayName = "Normal"
            myItem.ComboBoxItems.Item(2).Switch = "NORMAL"
            myItem.ComboBoxItems.Item(3).DisplayName = "Low"
            myItem.ComboBoxItems.Item(3).Switch = "LOW"
            myItem.IsRequired = True
            myItem.InputControlType = InputControlTypeEnum.ComboBox
            myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myItem.SyntaxPosition = mySyntaxPos
            ReDim Preserve .Item(myInd)
            .Item(myInd) = myItem
            ' Count is set once, after the last entry: myInd ends at 3, so Count is 4.
            .Count = myInd + 1
        End With
    End Function

End Module
