''' <summary>
''' Builds the leaf collection for the unsecured-passwords setting: two check boxes, Allow and Deny,
''' each naming the other's switch in its ExclusiveList. Each entry comes from
''' InitializeMyCommandItem, is filled, and is then stored in the Item array, which grows by one
''' slot per entry. Syntax positions step up from the caller's globalNextSyntaxPosition_.
''' </summary>
Module Initialize_NTDSUtility_DS_Behavior_Unsecured_Passwords_Data
    Function InitializeNTDSUtilityDSBehaviorUnsecuredPasswordsData() As MyCommandItemCollection
        Dim output As New MyCommandItemCollection
        output.ExtractDataOfSelectedItemOnly = False
        output.IsEndOfBranch = True
        output.CurrentlySelectedItemIndex = -1
        Dim currentCommandItem As New MyCommandItem
        Dim myCount As Integer = -1

        With output
            ' This is a local copy of the global, and this function never changes
            ' globalNextSyntaxPosition_. With a base of n, Allow gets n+1 and Deny n+2.
            Dim defaultSyntaxPosition As Integer = globalNextSyntaxPosition_

            currentCommandItem = InitializeMyCommandItem()
            myCount += 1
            ' The step comes before the assignment, so the first entry already sits one above the
            ' base.
            defaultSyntaxPosition += 1
            currentCommandItem.Index = myCount
            currentCommandItem.DisplayName = "Allow"
            currentCommandItem.Switch = "Allow passwd op on unsecured connection"
            ' The ExclusiveList holds the opposite entry's Switch text wrapped in hyphens, and
            ' Deny mirrors it, so the two entries refer to each other.
            currentCommandItem.ExclusiveList = "-Deny passwd op on unsecured connection-"
            currentCommandItem.InputControlType = InputControlTypeEnum.CheckBox
            currentCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            currentCommandItem.SyntaxPosition = defaultSyntaxPosition
            ReDim Preserve .Item(myCount)
            .Item(myCount) = currentCommandItem

            currentCommandItem = InitializeMyCommandItem()
            myCount += 1
            defaultSyntaxPosition += 1
            currentCommandItem.Index = myCount
            currentCommandItem.DisplayName = "Deny"
            currentCommandItem.Switch = "Deny passwd op on unsecured connection"
            currentCommandItem.ExclusiveList = "-Allow passwd op on unsecured connection-"
            currentCommandItem.InputControlType = InputControlTypeEnum.CheckBox
            currentCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            currentCommandItem.SyntaxPosition = defaultSyntaxPosition
            ReDim Preserve .Item(myCount)
            .Item(myCount) = currentCommandItem

            ' Two entries leave myCount at 1, giving Count 2.
            .Count = myCount + 1
        End With

        Return output
    End Function
End Module
