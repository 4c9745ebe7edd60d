''' <summary>
''' Builds a three-item form: a required error or event ID text box, a /ntdsmsg checkbox and a help
''' entry. The items get indices 0, 1 and 2, and the two regular items take syntax positions base +
''' 1 and base + 2 above globalNextSyntaxPosition_.
''' </summary>
Module RepAdmin_Show_Message
    Function InitializeRepAdminShowMessageData() As MyCommandItemCollection
        Dim MyCommandItemCollectionOfRepAdminShowMessage As MyCommandItemCollection
        With MyCommandItemCollectionOfRepAdminShowMessage
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim HelpItem As MyCommandItem = Nothing
            Dim tmpItem As MyCommandItem = Nothing
            Dim itemCounter As Integer = -1
            Dim syntaxPosition As Integer = globalNextSyntaxPosition_
            tmpItem = InitializeMyCommandItem()
            itemCounter += 1
            syntaxPosition += 1
            tmpItem.Index = itemCounter
            tmpItem.DisplayName = "Win32 error/DS event ID"
            ' The ID box has no switch and is the only required item here.
            tmpItem.IsRequired = True
            tmpItem.InputControlType = InputControlTypeEnum.TextBox
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = tmpItem
            tmpItem = InitializeMyCommandItem()
            itemCounter += 1
            syntaxPosition += 1
            tmpItem.Index = itemCounter
            tmpItem.DisplayName = "NTDS MSG"
            tmpItem.Switch = "/ntdsmsg"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = tmpItem
            HelpItem = Nothing
            itemCounter += 1
            syntaxPosition += 1
            HelpItem.Index = itemCounter
            HelpItem.DisplayName = "Help"
            HelpItem.Switch = "/help:showmsg"
            HelpItem.ExecuteOnDBLClick = True
            HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            HelpItem.IsHelpItem = True
            ' The help entry takes the base position rather than base + 3.
            HelpItem.SyntaxPosition = globalNextSyntaxPosition_
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = HelpItem
            ' The last index is 2, so Count is 3.
            .Count = itemCounter + 1
        End With
        Return MyCommandItemCollectionOfRepAdminShowMessage
    End Function
End Module
