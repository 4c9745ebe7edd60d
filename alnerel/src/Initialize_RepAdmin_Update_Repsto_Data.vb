' Builds the input fields for the updrepsto command and returns them as one
' MyCommandItemCollection. Four required fields without switches come first: naming context, DSA,
' reps-to DSA and its GUID. An optional "/selsecrets" check box and the shared home-server,
' credential and retry fields follow. Each block draws the next Index and syntax position from
' local counters, appends its item with ReDim Preserve, and relies on the blocks before it having
' run. The help item is added last, and Count is set after it.
Option Explicit On

Module Initialize_RepAdmin_Update_Repsto_Data
    ''' <summary>
    ''' Fields are set on the return value with no New, so MyCommandItemCollection must be a value
    ''' type. Each call returns a fresh collection.
    ''' </summary>
    Function InitializeRepAdminUpdateRepstoData() As MyCommandItemCollection

        InitializeRepAdminUpdateRepstoData.ExtractDataOfSelectedItemOnly = False
        InitializeRepAdminUpdateRepstoData.IsEndOfBranch = True
        ' No field is selected at first. -1 is below every Index assigned here.
        InitializeRepAdminUpdateRepstoData.CurrentlySelectedItemIndex = -1

        With InitializeRepAdminUpdateRepstoData

            Dim Item As New MyCommandItem
            ' ItemIndex begins at -1 so the first field is 0. syntaxPosition begins at the global
            ' base, so with a base of 10 the four leading fields get 11, 12, 13 and 14.
            Dim ItemIndex As Integer = -1, syntaxPosition As Integer = globalNextSyntaxPosition_

            Item = InitializeMyCommandItem()
            ItemIndex += 1 : syntaxPosition += 1 : Item.Index = ItemIndex
            Item.DisplayName = "Naming context"
            Item.AutoQuote = True : Item.IsRequired = True
            Item.InputControlType = InputControlTypeEnum.TextBox
            Item.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            Item.SyntaxPosition = syntaxPosition
            ' Growing the array one slot at a time with ReDim Preserve keeps earlier items in
            ' place, so the order of the blocks is the order of the fields.
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = Item

            Item = InitializeMyCommandItem()
            ItemIndex += 1 : syntaxPosition += 1 : Item.Index = ItemIndex
            Item.DisplayName = "DSA"
            ' DSA is required here, unlike in the site-options module, where it is optional.
            Item.AutoQuote = True : Item.IsRequired = True
            Item.InputControlType = InputControlTypeEnum.TextBox
            Item.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            Item.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = Item

            Item = InitializeMyCommandItem()
            ItemIndex += 1 : syntaxPosition += 1 : Item.Index = ItemIndex
            Item.DisplayName = "Reps-to DSA"
            Item.AutoQuote = True : Item.IsRequired = True
            Item.InputControlType = InputControlTypeEnum.TextBox
            Item.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            Item.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = Item

            Item = InitializeMyCommandItem()
            ItemIndex += 1 : syntaxPosition += 1 : Item.Index = ItemIndex
            Item.DisplayName = "Reps-to DSA GUID"
            ' The GUID is taken as free text with AutoQuote, like the three fields before it.
            ' Nothing here checks its format.
            Item.AutoQuote = True : Item.IsRequired = True
            Item.InputControlType = InputControlTypeEnum.TextBox
            Item.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            Item.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = Item

            Item = InitializeMyCommandItem()
            ItemIndex += 1 : syntaxPosition += 1 : Item.Index = ItemIndex
            ' "/selsecrets" is a plain check box with no text value and no shared group number.
            Item.DisplayName = "Sel secrets" : Item.Switch = "/selsecrets"
            Item.InputControlType = InputControlTypeEnum.CheckBox
            Item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            Item.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = Item

            Item = InitializeMyCommandItem()
            ItemIndex += 1 : syntaxPosition += 1 : Item.Index = ItemIndex
            Item.DisplayName = "Home server DNS name" : Item.Switch = "/homeserver:"
            Item.InputControlType = InputControlTypeEnum.TextAndCheckBox
            Item.ConcatenateTextValueToPrevText = True
            Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            Item.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = Item

            Item = InitializeMyCommandItem()
            ItemIndex += 1 : syntaxPosition += 1 : Item.Index = ItemIndex
            Item.DisplayName = "Domain\User" : Item.Switch = "/u:"
            Item.AutoQuote = True
            Item.SharedValuesGroupIndex = 5
            Item.ConcatenateTextValueToPrevText = True
            Item.InputControlType = InputControlTypeEnum.TextBox
            Item.BrowseDialogType = BrowseDialogTypeStruct.Users
            Item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            Item.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = Item

            Item = InitializeMyCommandItem()
            ItemIndex += 1 : syntaxPosition += 1 : Item.Index = ItemIndex
            ' The password is required and masked. Its DependencyPolicies string names the "/u:"
            ' switch of the user field.
            Item.DisplayName = "User's password" : Item.DependencyPolicies = "/u:^1~2" : Item.Switch = "/pw:"
            Item.SharedValuesGroupIndex = 6
            Item.IsRequired = True
            Item.ConcatenateTextValueToPrevText = True
            Item.InputControlType = InputControlTypeEnum.TextBox
            Item.IsPassword = True
            Item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            Item.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = Item

            Item = InitializeMyCommandItem()
            ItemIndex += 1 : syntaxPosition += 1 : Item.Index = ItemIndex
            Item.DisplayName = "Retry failed DC binding" : Item.Switch = "/retry"
            Item.InputControlType = InputControlTypeEnum.CheckBox
            Item.SharedValuesGroupIndex = 74
            Item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            Item.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = Item

            'I think it is better, at this stage, to have a separate variable for the help Item as we plan to add more items 
            'after this one, e.g., the name of the output file where results for this particular operation (if present) are displayed.
            'This helps because if we assign Item to the help item, then we would have to do something like this:
            'ItemIndex = Item.index and keep reassigning it.
            Dim helpItem As New MyCommandItem
            ' The help item starts from New, not InitializeMyCommandItem, and takes Index 9.
            ItemIndex += 1 : syntaxPosition += 1 : helpItem.Index = ItemIndex
            helpItem.DisplayName = "Help" : helpItem.Switch = "/help:updrepsto"
            helpItem.ExecuteOnDBLClick = True
            helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            helpItem.IsHelpItem = True
            ' Its syntax position is the global base rather than the counter. With a base of 10
            ' the fields get 11 to 19 and help gets 10.
            helpItem.SyntaxPosition = globalNextSyntaxPosition_
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = helpItem

            ' Ten items at indices 0 to 9 give a Count of 10. It is set last so that it includes
            ' the help item.
            .Count = ItemIndex + 1
        End With
    End Function

End Module
