''' <summary>
''' Builds the credentials field list: an end-of-branch collection of three text boxes in a fixed
''' order, whose data is taken from every item rather than only the selected one. The base syntax
''' position comes from globalNextSyntaxPosition_, which is read here but never written, so the menu
''' that builds this list decides where its fields land.
''' </summary>
Module Initialize_NTDSUtility_Group_Membership_Set_Credentials_Data
    ''' <summary>
    ''' Leaf list for set credentials: Domain, User and Password, all required, at base+1, base+2
    ''' and base+3.
    ''' </summary>
    Function InitializeNTDSUtilityGroupMembershipSetCredentialsData() As MyCommandItemCollection
        Dim output As New MyCommandItemCollection
        output.ExtractDataOfSelectedItemOnly = False
        output.IsEndOfBranch = True
        ' -1 lies outside the 0-based indices, so no entry starts selected.
        output.CurrentlySelectedItemIndex = -1
        Dim currentCommandItem As New MyCommandItem
        ' Starts at -1 because each block increments before use, which gives Domain index 0, User
        ' 1 and Password 2.
        Dim myCount As Integer = -1

        With output
            ' A local copy of the base: with a base of 5, Domain gets 6, User 7 and Password 8.
            Dim defaultSyntaxPosition As Integer = globalNextSyntaxPosition_

            currentCommandItem = InitializeMyCommandItem()
            myCount += 1
            defaultSyntaxPosition += 1
            currentCommandItem.Index = myCount
            currentCommandItem.DisplayName = "Domain"
            currentCommandItem.InputControlType = InputControlTypeEnum.TextBox
            currentCommandItem.IsRequired = True
            currentCommandItem.AutoQuote = True
            currentCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            currentCommandItem.SyntaxPosition = defaultSyntaxPosition
            ' ReDim Preserve grows the array to myCount + 1 slots and keeps the entries already
            ' stored, so each Index stays equal to its array slot.
            ReDim Preserve .Item(myCount)
            .Item(myCount) = currentCommandItem

            currentCommandItem = InitializeMyCommandItem()
            myCount += 1
            defaultSyntaxPosition += 1
            currentCommandItem.Index = myCount
            currentCommandItem.DisplayName = "User"
            currentCommandItem.InputControlType = InputControlTypeEnum.TextBox
            ' The user can also be picked from a users browse dialog.
            currentCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Users
            currentCommandItem.IsRequired = True
            currentCommandItem.AutoQuote = True
            currentCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            currentCommandItem.SyntaxPosition = defaultSyntaxPosition
            ' The blocks share one pattern, so inserting a field between two of them shifts both
            ' the Index and the SyntaxPosition of every later field.
            ReDim Preserve .Item(myCount)
            .Item(myCount) = currentCommandItem

            currentCommandItem = InitializeMyCommandItem()
            myCount += 1
            defaultSyntaxPosition += 1
            currentCommandItem.Index = myCount
            currentCommandItem.DisplayName = "Password"
            ' Marked IsPassword. Unlike Domain and User, this entry does not set AutoQuote.
            currentCommandItem.IsPassword = True
            currentCommandItem.InputControlType = InputControlTypeEnum.TextBox
            currentCommandItem.IsRequired = True
            currentCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            currentCommandItem.SyntaxPosition = defaultSyntaxPosition
            ReDim Preserve .Item(myCount)
            .Item(myCount) = currentCommandItem

            ' Three entries with the last index 2, so Count is 3.
            .Count = myCount + 1
        End With

        Return output
    End Function
End Module
