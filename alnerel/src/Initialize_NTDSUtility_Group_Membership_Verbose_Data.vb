''' <summary>
''' Builds the leaf collection for the verbose setting: one required combo box with two options, On
''' and Off, added through SetComboBoxData, each with an index handed out by IncrementComboIndex.
''' </summary>
Module Initialize_NTDSUtility_Group_Membership_Verbose_Data
    Function InitializeNTDSUtilityGroupMembershipVerboseData() As MyCommandItemCollection
        Dim output As New MyCommandItemCollection
        output.ExtractDataOfSelectedItemOnly = False
        output.IsEndOfBranch = True
        output.CurrentlySelectedItemIndex = -1
        Dim currentCommandItem As New MyCommandItem
        Dim myCount As Integer = -1

        With output
            Dim defaultSyntaxPosition As Integer = globalNextSyntaxPosition_

            currentCommandItem = InitializeMyCommandItem()
            myCount += 1
            defaultSyntaxPosition += 1
            currentCommandItem.Index = myCount
            currentCommandItem.DisplayName = "On/Off"
            currentCommandItem.InputControlType = InputControlTypeEnum.ComboBox
            currentCommandItem.IsRequired = True
            ' This call with (True, True) comes before the options are added, and its result is
            ' not used. Each later call with (False, False) supplies one option's index, so the
            ' order of the two SetComboBoxData lines decides which index On and Off receive.
            IncrementComboIndex(True, True)
            SetComboBoxData(currentCommandItem.ComboBoxItems, "On", "on", IncrementComboIndex(False, False))
            SetComboBoxData(currentCommandItem.ComboBoxItems, "Off", "off", IncrementComboIndex(False, False))
            currentCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            currentCommandItem.SyntaxPosition = defaultSyntaxPosition
            ReDim Preserve .Item(myCount)
            .Item(myCount) = currentCommandItem

            .Count = myCount + 1
        End With

        Return output
    End Function
End Module
