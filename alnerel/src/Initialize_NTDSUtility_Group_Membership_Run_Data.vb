''' <summary>
''' Builds the leaf collection for a token evaluation run: two required text box parameters,
''' Principal then Domain, both with AutoQuote set. Each entry comes from InitializeMyCommandItem,
''' is filled, and is stored in the Item array, which grows by one slot per entry. Syntax positions
''' count up from a local copy of globalNextSyntaxPosition_, which this function does not change.
''' </summary>
Module Initialize_NTDSUtility_Group_Membership_Run_Data
    Function InitializeNTDSUtilityGroupMembershipRunData() As MyCommandItemCollection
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
            currentCommandItem.DisplayName = "Principal"
            currentCommandItem.InputControlType = InputControlTypeEnum.TextBox
            currentCommandItem.IsRequired = True
            currentCommandItem.AutoQuote = True
            currentCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            currentCommandItem.SyntaxPosition = defaultSyntaxPosition
            ReDim Preserve .Item(myCount)
            .Item(myCount) = currentCommandItem

            currentCommandItem = InitializeMyCommandItem()
            myCount += 1
            ' The block order fixes the parameter order: with base n, Principal is n+1 and Domain
            ' is n+2, and swapping the blocks swaps their positions.
            defaultSyntaxPosition += 1
            currentCommandItem.Index = myCount
            currentCommandItem.DisplayName = "Domain"
            currentCommandItem.InputControlType = InputControlTypeEnum.TextBox
            currentCommandItem.IsRequired = True
            currentCommandItem.AutoQuote = True
            currentCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            currentCommandItem.SyntaxPosition = defaultSyntaxPosition
            ReDim Preserve .Item(myCount)
            .Item(myCount) = currentCommandItem

            ' Two entries give Count 2.
            .Count = myCount + 1
        End With

        Return output
    End Function
End Module
