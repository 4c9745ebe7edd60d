' Builds the input fields for the unhost command and returns them as one MyCommandItemCollection.
' Each block takes a fresh item, gives it the next Index and syntax position from shared local
' counters, sets its label, switch and control, then grows the Item array by one and stores it.
' The blocks run in field order. The help item comes last, and Count is set only after it is
' stored.
Option Explicit On

Module Initialize_RepAdmin_Unhost_Data
    ''' <summary>
    ''' The return value is filled in place through the function name. Every call starts from a new,
    ''' empty collection.
    ''' </summary>
    Function InitializeRepAdminUnhostData() As MyCommandItemCollection

        InitializeRepAdminUnhostData.ExtractDataOfSelectedItemOnly = False
        InitializeRepAdminUnhostData.IsEndOfBranch = True
        InitializeRepAdminUnhostData.CurrentlySelectedItemIndex = -1

        With InitializeRepAdminUnhostData

            Dim Item As New MyCommandItem
            ' With a global base of 10, the naming-context field gets position 11 and each later
            ' field one more.
            Dim ItemIndex As Integer = -1, syntaxPosition As Integer = globalNextSyntaxPosition_

            Item = InitializeMyCommandItem()
            ItemIndex += 1 : syntaxPosition += 1 : Item.Index = ItemIndex
            Item.DisplayName = "Naming context"
            ' The naming context is the only field without a switch, and it is required. AutoQuote
            ' is set for it.
            Item.AutoQuote = True : Item.IsRequired = True
            Item.InputControlType = InputControlTypeEnum.TextBox
            Item.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            Item.SyntaxPosition = syntaxPosition
            ' ReDim Preserve keeps the items already stored while it adds one slot, so the blocks
            ' must run in sequence.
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
            Item.DisplayName = "User's password" : Item.DependencyPolicies = "/u:^1~2" : Item.Switch = "/pw:"
            ' The password is required and masked. Its group number 6 and its DependencyPolicies
            ' on "/u:" match the site-options module.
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
            ' The help item is built with New rather than InitializeMyCommandItem. It takes Index
            ' 5.
            ItemIndex += 1 : syntaxPosition += 1 : helpItem.Index = ItemIndex
            helpItem.DisplayName = "Help" : helpItem.Switch = "/help:unhost"
            helpItem.ExecuteOnDBLClick = True
            helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            helpItem.IsHelpItem = True
            ' The help item's syntax position is the global base, not the incremented counter.
            ' With a base of 10 the fields get 11 to 15 and help gets 10.
            helpItem.SyntaxPosition = globalNextSyntaxPosition_
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = helpItem

            ' Six items at indices 0 to 5 give a Count of 6.
            .Count = ItemIndex + 1
        End With
    End Function

End Module
