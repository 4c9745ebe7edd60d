''' <summary>
''' Builds the one-field list for setting the global catalog: an end-of-branch collection whose data
''' is read from every item, not just the selected one.
''' </summary>
Module Initialize_NTDSUtility_Group_Membership_Set_Global_Catalog_Data
    ''' <summary>
    ''' Leaf list with one required, auto-quoted Global Catalog box at position base+1. The global
    ''' position itself is left unchanged.
    ''' </summary>
    Function InitializeNTDSUtilityGroupMembershipSetGlobalCatalogData() As MyCommandItemCollection
        Dim output As New MyCommandItemCollection
        output.ExtractDataOfSelectedItemOnly = False
        output.IsEndOfBranch = True
        output.CurrentlySelectedItemIndex = -1
        Dim currentCommandItem As New MyCommandItem
        ' Starts at -1 so the single increment below gives index 0.
        Dim myCount As Integer = -1

        With output
            ' With a base of 7, the field's SyntaxPosition is 8.
            Dim defaultSyntaxPosition As Integer = globalNextSyntaxPosition_

            currentCommandItem = InitializeMyCommandItem()
            myCount += 1
            defaultSyntaxPosition += 1
            currentCommandItem.Index = myCount
            currentCommandItem.DisplayName = "Global Catalog"
            currentCommandItem.InputControlType = InputControlTypeEnum.TextBox
            currentCommandItem.IsRequired = True
            currentCommandItem.AutoQuote = True
            currentCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            currentCommandItem.SyntaxPosition = defaultSyntaxPosition
            ReDim Preserve .Item(myCount)
            .Item(myCount) = currentCommandItem

            ' One entry leaves myCount at 0, so Count is 1 and matches the array length.
            .Count = myCount + 1
        End With

        Return output
    End Function
End Module
