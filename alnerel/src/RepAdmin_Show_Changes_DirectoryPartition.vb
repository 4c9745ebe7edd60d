' Builds the input items for a directory-partition change-listing command page: two required text
' boxes with no switch, optional switch inputs, connection options and a final help entry.
' InitializeRepAdminShowChangesDirectoryPartData returns a new MyCommandItemCollection on each
' call. Items are added in command-line order by the same steps each time: take a base item from
' InitializeMyCommandItem, assign the next index and syntax position, set the properties, grow the
' Item array with ReDim Preserve and store the item. There is no combo box, and only the password
' item has DependencyPolicies.
Imports alnerel.Declarations
Module RepAdmin_Show_Changes_DirectoryPartition
    ''' <summary>
    ''' Returns ten items with indices 0 to 9: nine inputs, then the help entry.
    ''' </summary>
    Function InitializeRepAdminShowChangesDirectoryPartData() As MyCommandItemCollection
        Dim myCommandItems As New MyCommandItemCollection
        myCommandItems.ExtractDataOfSelectedItemOnly = False
        myCommandItems.IsEndOfBranch = True
        myCommandItems.CurrentlySelectedItemIndex = -1

        'initialize the items
        Dim myCommandItem As New MyCommandItem
        Dim myArrayIndex As Integer = -1
        ' If globalNextSyntaxPosition_ is N, Source DSA gets position N + 1 and the retry check
        ' box gets N + 9; the index starts at -1, so the first item gets 0.
        Dim mySyntaxPosition As Integer = globalNextSyntaxPosition_

        '****************************************************************************************************

        myCommandItem = InitializeMyCommandItem()
        myArrayIndex += 1
        mySyntaxPosition += 1
        myCommandItem.Index = myArrayIndex
        myCommandItem.DisplayName = "Source DSA"
        ' Source DSA and Naming Context have no Switch and are both marked IsRequired; they come
        ' first, so their positions N + 1 and N + 2 are ahead of every switch item.
        myCommandItem.IsRequired = True
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCommandItems.Item(myArrayIndex)
        myCommandItems.Item(myArrayIndex) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        myArrayIndex += 1
        mySyntaxPosition += 1
        myCommandItem.Index = myArrayIndex
        myCommandItem.DisplayName = "Naming Context"
        myCommandItem.IsRequired = True
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCommandItems.Item(myArrayIndex)
        myCommandItems.Item(myArrayIndex) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        myArrayIndex += 1
        mySyntaxPosition += 1
        myCommandItem.Index = myArrayIndex
        myCommandItem.DisplayName = "Cookie"
        myCommandItem.Switch = "/cookie:"
        myCommandItem.AutoQuote = True
        myCommandItem.ConcatenateTextValueToPrevText = True
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' Cookie uses the FileSave browse dialog type, while Domain\User below uses Users.
        myCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCommandItems.Item(myArrayIndex)
        myCommandItems.Item(myArrayIndex) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        myArrayIndex += 1
        mySyntaxPosition += 1
        myCommandItem.Index = myArrayIndex
        myCommandItem.DisplayName = "Attributes"
        ' Attributes has a Switch and ConcatenateTextValueToPrevText but no AutoQuote, unlike
        ' Cookie.
        myCommandItem.Switch = "/atts:"
        myCommandItem.ConcatenateTextValueToPrevText = True
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCommandItems.Item(myArrayIndex)
        myCommandItems.Item(myArrayIndex) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        myArrayIndex += 1
        mySyntaxPosition += 1
        myCommandItem.Index = myArrayIndex
        myCommandItem.DisplayName = "Long"
        myCommandItem.Switch = "/long"
        ' Long is a CheckBox with a Switch and no ConcatenateTextValueToPrevText, set up the same
        ' way as the retry item further down.
        myCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCommandItems.Item(myArrayIndex)
        myCommandItems.Item(myArrayIndex) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        myArrayIndex += 1
        mySyntaxPosition += 1
        myCommandItem.Index = myArrayIndex
        myCommandItem.DisplayName = "Home server DNS name"
        myCommandItem.Switch = "/homeserver:"
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem.ConcatenateTextValueToPrevText = True
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCommandItems.Item(myArrayIndex)
        myCommandItems.Item(myArrayIndex) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        myArrayIndex += 1
        mySyntaxPosition += 1
        myCommandItem.Index = myArrayIndex
        myCommandItem.DisplayName = "Domain\User"
        myCommandItem.Switch = "/u:"
        myCommandItem.AutoQuote = True
        ' Shared group 5 here and group 6 on the password item are the same numbers as on the
        ' matching items of the certificate builder.
        myCommandItem.SharedValuesGroupIndex = 5
        myCommandItem.ConcatenateTextValueToPrevText = True
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        myCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        myCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCommandItems.Item(myArrayIndex)
        myCommandItems.Item(myArrayIndex) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        myArrayIndex += 1
        mySyntaxPosition += 1
        myCommandItem.Index = myArrayIndex
        myCommandItem.DisplayName = "User's password"
        ' The key /u: matches the Switch of the Domain\User item just above.
        myCommandItem.DependencyPolicies = "/u:^1~2"
        myCommandItem.Switch = "/pw:"
        myCommandItem.SharedValuesGroupIndex = 6
        myCommandItem.IsRequired = True
        myCommandItem.ConcatenateTextValueToPrevText = True
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem.IsPassword = True
        myCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        myCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCommandItems.Item(myArrayIndex)
        myCommandItems.Item(myArrayIndex) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        myArrayIndex += 1
        mySyntaxPosition += 1
        myCommandItem.Index = myArrayIndex
        myCommandItem.DisplayName = "Retry failed DC binding"
        myCommandItem.Switch = "/retry"
        myCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        myCommandItem.SharedValuesGroupIndex = 74
        myCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        myCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve myCommandItems.Item(myArrayIndex)
        myCommandItems.Item(myArrayIndex) = myCommandItem


        'Help Button Command
        Dim myAddtionalCommandItem As New MyCommandItem
        ' The help entry starts from New MyCommandItem and not InitializeMyCommandItem, but it is
        ' numbered from the same counter, so its index is 9.
        myArrayIndex += 1
        mySyntaxPosition += 1
        myAddtionalCommandItem.Index = myArrayIndex
        myAddtionalCommandItem.DisplayName = "Help"
        myAddtionalCommandItem.Switch = "/help:showchanges"
        myAddtionalCommandItem.ExecuteOnDBLClick = True
        myAddtionalCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        myAddtionalCommandItem.IsHelpItem = True
        ' This uses globalNextSyntaxPosition_ directly, so the help entry holds N while the inputs
        ' hold N + 1 to N + 9.
        myAddtionalCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve myCommandItems.Item(myArrayIndex)
        myCommandItems.Item(myArrayIndex) = myAddtionalCommandItem
        ' myArrayIndex is 9 here, so Count is 10, which matches the array length after the last
        ' ReDim Preserve.
        myCommandItems.Count = myArrayIndex + 1

        Return myCommandItems
    End Function
End Module
