''' <summary>
''' Builds the input items for a short form made of a Transport DN text box with no switch and
''' checkboxes and text boxes for /verbose, /homeserver:, /u:, /pw: and /retry, followed by a help
''' entry. Each item gets the next zero-based index and the next syntax position above
''' globalNextSyntaxPosition_ before being appended by enlarging the Item array. Count is set from
''' the final index once all items are stored.
''' </summary>
Module RepAdmin_Show_ISM
    Function InitializeRepAdminShowISMData() As MyCommandItemCollection
        Dim MyCommandItemCollectionOfRepAdminShowISM As MyCommandItemCollection
        With MyCommandItemCollectionOfRepAdminShowISM
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim HelpItem As MyCommandItem = Nothing
            Dim tmpItem As MyCommandItem = Nothing
            ' Both counters are pre-incremented per item, so Transport DN gets index 0 and
            ' position base + 1.
            Dim itemCounter As Integer = -1
            Dim syntaxPosition As Integer = globalNextSyntaxPosition_
            tmpItem = InitializeMyCommandItem()
            itemCounter += 1
            syntaxPosition += 1
            tmpItem.Index = itemCounter
            ' This first box has no switch and is not marked required.
            tmpItem.DisplayName = "Transport DN"
            tmpItem.InputControlType = InputControlTypeEnum.TextBox
            tmpItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            tmpItem.SyntaxPosition = syntaxPosition
            ' Grows the array by one while keeping earlier items, so the store below stays in
            ' range.
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = tmpItem
            tmpItem = InitializeMyCommandItem()
            itemCounter += 1
            syntaxPosition += 1
            tmpItem.Index = itemCounter
            tmpItem.DisplayName = "Verbose"
            tmpItem.Switch = "/verbose"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = tmpItem
            tmpItem = InitializeMyCommandItem()
            itemCounter += 1
            syntaxPosition += 1
            tmpItem.Index = itemCounter
            tmpItem.DisplayName = "Home server DNS name"
            tmpItem.Switch = "/homeserver:"
            tmpItem.InputControlType = InputControlTypeEnum.TextAndCheckBox
            tmpItem.ConcatenateTextValueToPrevText = True
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = tmpItem
            tmpItem = InitializeMyCommandItem()
            itemCounter += 1
            syntaxPosition += 1
            tmpItem.Index = itemCounter
            tmpItem.DisplayName = "Domain\User"
            tmpItem.Switch = "/u:"
            tmpItem.AutoQuote = True
            tmpItem.SharedValuesGroupIndex = 5
            tmpItem.ConcatenateTextValueToPrevText = True
            tmpItem.InputControlType = InputControlTypeEnum.TextBox
            tmpItem.BrowseDialogType = BrowseDialogTypeStruct.Users
            tmpItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            tmpItem.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = tmpItem
            tmpItem = InitializeMyCommandItem()
            itemCounter += 1
            syntaxPosition += 1
            tmpItem.Index = itemCounter
            tmpItem.DisplayName = "User's password"
            ' Refers to the /u: switch of the Domain\User item above. It is required and masked as
            ' a password.
            tmpItem.DependencyPolicies = "/u:^1~2"
            tmpItem.Switch = "/pw:"
            tmpItem.SharedValuesGroupIndex = 6
            tmpItem.IsRequired = True
            tmpItem.ConcatenateTextValueToPrevText = True
            tmpItem.InputControlType = InputControlTypeEnum.TextBox
            tmpItem.IsPassword = True
            tmpItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            tmpItem.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = tmpItem
            tmpItem = InitializeMyCommandItem()
            itemCounter += 1
            syntaxPosition += 1
            tmpItem.Index = itemCounter
            tmpItem.DisplayName = "Retry failed DC binding"
            tmpItem.Switch = "/retry"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.SharedValuesGroupIndex = 74
            tmpItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            tmpItem.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = tmpItem
            ' The help entry skips InitializeMyCommandItem and is built from Nothing. Its index is
            ' 6, after six regular items at 0 through 5.
            HelpItem = Nothing
            itemCounter += 1
            syntaxPosition += 1
            HelpItem.Index = itemCounter
            HelpItem.DisplayName = "Help"
            HelpItem.Switch = "/help:showism"
            HelpItem.ExecuteOnDBLClick = True
            HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            HelpItem.IsHelpItem = True
            ' Uses the base position itself rather than the counted syntaxPosition.
            HelpItem.SyntaxPosition = globalNextSyntaxPosition_
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = HelpItem
            ' Index 6 is the last, so Count becomes 7.
            .Count = itemCounter + 1
        End With
        Return MyCommandItemCollectionOfRepAdminShowISM
    End Function
End Module
