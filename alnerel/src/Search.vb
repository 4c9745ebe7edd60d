''' <summary>
''' Builds the option list for Search as a MyCommandItemCollection of nine items. Unlike the sibling
''' builders, it sizes the Item array once up front. It then stores each item at a fixed literal
''' slot. It does not grow the array per item. The items are a required path, text fields for
''' criteria, properties, output file, user name and password, a three-entry scope combo box, a
''' quiet check box and help. Index, array slot and SyntaxPosition are all written as literals, so
''' they must be kept in step by hand.
''' </summary>
Module Search

''' <summary>
''' Returns a new collection on each call; no counters are used, so every index below is fixed.
''' </summary>
Public Function InitializeSearchData() As MyCommandItemCollection
    Dim this As New MyCommandItemCollection
    With this
        ' Count 9 and ReDim .Item(8) both give slots 0 to 8. Adding an item means raising both
        ' numbers and choosing the next free slot.
        .Count = 9 ' 9 total items
        ReDim .Item(8)
        ' Default values for the collection
        .ExtractDataOfSelectedItemOnly = False
        .IsEndOfBranch = True
        .CurrentlySelectedItemIndex = -1 'Not used because the command does not support what if
        Dim tmpItem As New MyCommandItem
        With tmpItem
            ' ADsPath = strIn
            .Index = 0
            .DisplayName = "ADs Path"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' SyntaxPosition starts at 2 here, not 3 as in the counter-based builders, and runs 2
            ' to 10 across the nine items.
            .SyntaxPosition = 2
        End With
        .Item(0) = tmpItem

        Dim tmpItemSearchCriteria As New MyCommandItem
        With tmpItemSearchCriteria
            'Criteria
            .Index = 1
            .DisplayName = "Criteria"
            .Switch = "/C:"
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 3
        End With
        .Item(1) = tmpItemSearchCriteria

        Dim tmpItemSearchScope As New MyCommandItem
        With tmpItemSearchScope
            ' scope
            .Index = 2
            .DisplayName = "Scope"
            .Switch = "/S:"
            .InputControlType = InputControlTypeEnum.ComboBox
            ' ReDim .Item(2) gives three entries, 0 to 2, which matches Count 3. Each entry pairs
            ' a label with the text in its Switch.
            ReDim .ComboBoxItems.Item(2)
            .ComboBoxItems.Count = 3
            .ComboBoxItems.Item(0).DisplayName = "Base"
            .ComboBoxItems.Item(0).Switch = "BASE"
            .ComboBoxItems.Item(1).DisplayName = "One level"
            .ComboBoxItems.Item(1).Switch = "ONELEVEL"
            ' Only the label marks Subtree as the default; nothing in this file selects it.
            .ComboBoxItems.Item(2).DisplayName = "Subtree (default)"
            .ComboBoxItems.Item(2).Switch = "SUBTREE"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With
        .Item(2) = tmpItemSearchScope

        ' The variable is given a fresh New item before reuse, so Properties starts from default
        ' values and does not take on the Scope fields set above.
        tmpItemSearchScope = New MyCommandItem
        With tmpItemSearchScope
            .Index = 3
            .DisplayName = "Properties"
            .Switch = "/P:"
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 5
        End With
        .Item(3) = tmpItemSearchScope

        Dim tmpItemSearchPSpecifyFile As New MyCommandItem
        With tmpItemSearchPSpecifyFile
            .Index = 4
            .DisplayName = "Output File"
            .Switch = "/O:"
            ' Output File combines a FileSave dialog with AutoQuote, so picked paths that contain
            ' spaces get quoted.
            .BrowseDialogType = BrowseDialogTypeStruct.FileSave
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6
        End With
        .Item(4) = tmpItemSearchPSpecifyFile

        Dim tmpItemSearchSpecifyName As New MyCommandItem
        With tmpItemSearchSpecifyName
            .Index = 5
            .DisplayName = "User Name"
            .Switch = "/U:"
            ' The user name field gets the Users browse dialog; the password field after it sets
            ' IsPassword and has no dialog.
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        .Item(5) = tmpItemSearchSpecifyName

        Dim tmpItemSearchPassword As New MyCommandItem
        With tmpItemSearchPassword
            .Index = 6
            .DisplayName = "Password"
            .Switch = "/W:"
            .IsPassword = True
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With
        .Item(6) = tmpItemSearchPassword

        Dim tmpItemSearchQuiet As New MyCommandItem
        With tmpItemSearchQuiet
            .Index = 7
            .DisplayName = "Quiet Mode"
            .Switch = "/Q"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With
        .Item(7) = tmpItemSearchQuiet

        ' help
        Dim HelpItem As New MyCommandItem
        ' Help takes the last slot, 8, with SyntaxPosition 10. That matches Count 9 set at the
        ' start.
        HelpItem.Index = 8
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "/?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = 10
        .Item(8) = HelpItem
    End With
    ' Returns the filled collection; every slot from 0 to 8 has been assigned.
    InitializeSearchData = this
End Function
End Module
