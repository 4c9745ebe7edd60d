' Builds the item list for a registry import command screen: one required .reg file name chosen
' through an open dialog, then a help item. It follows the same steps as the other registry
' builders, advancing globalNextSyntaxPosition_ once and appending each item with ReDim Preserve.
Imports System

Module Reg_Import

    Function InitializeRegImportData() As MyCommandItemCollection
        Dim ret As New MyCommandItemCollection

        ret.ExtractDataOfSelectedItemOnly = False
        ret.IsEndOfBranch = True
        ret.CurrentlySelectedItemIndex = -1

        Dim Item As New MyCommandItem, Index As Integer = -1

        globalNextSyntaxPosition_ += 1
        Dim Syntax As Integer = globalNextSyntaxPosition_

        '=======================================================

        Item = InitializeMyCommandItem()
        Index += 1 : Syntax += 1
        Item.Index = Index
        Item.DisplayName = "file Name"
        Item.InputControlType = InputControlTypeEnum.TextBox
        ' FileOpen rather than the export screen's FileSave; the filter uses the
        ' description|pattern format of .NET file dialogs.
        Item.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        Item.IsRequired = True
        Item.AutoQuote = True
        Item.FileFilterString = "Registry files (*.reg)|*.reg"
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Syntax
        '-
        ReDim Preserve ret.Item(Index) : ret.Item(Index) = Item
        '=======================================================

        Dim HelpItem As New MyCommandItem
        Index += 1 : Syntax += 1
        HelpItem.Index = Index
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "/?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = Syntax
        '-
        ReDim Preserve ret.Item(Index) : ret.Item(Index) = HelpItem
        '=======================================================

        ret.Count = Index + 1

        ' Two items are stored, so Index is 1 and Count is 2.
        Return ret

    End Function

End Module
