' Builds the leaf option list for openfiles /local: one On/Off choice and a help item. The On/Off
' entry has no Switch and takes its values from the shared onOffCombO_ list, shown in a combo box.
Imports Microsoft.Win32

Module OpenFiles_Local
    Public Function InitializeOpenFilesLocalData() As MyCommandItemCollection
        Dim myParentItem As New MyCommandItemCollection
        myParentItem.ExtractDataOfSelectedItemOnly = False
        myParentItem.IsEndOfBranch = True
        myParentItem.CurrentlySelectedItemIndex = -1

        Dim myItem As New MyCommandItem
        Dim itemIndex As Integer = -1
        ' Starting at 3 and incrementing before each item gives On/Off position 4, the same first
        ' position the disconnect list uses, and help position 5.
        Dim syntaxPosition As Integer = 3

        myItem = InitializeMyCommandItem()

        itemIndex += 1
        syntaxPosition += 1
        With myItem
            .Index = itemIndex
            .DisplayName = "On/Off"
            .ComboBoxItems = onOffCombO_
            .InputControlType = InputControlTypeEnum.ComboBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve myParentItem.Item(itemIndex)
        myParentItem.Item(itemIndex) = myItem

        Dim helpItem As New MyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        With helpItem
            .Index = itemIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve myParentItem.Item(itemIndex)
        myParentItem.Item(itemIndex) = helpItem

        ' itemIndex ends at 1, so Count is 2.
        myParentItem.Count = itemIndex + 1

        Return myParentItem
    End Function

End Module
