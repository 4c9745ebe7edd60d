''' <summary>
''' Builds a two-item leaf list for a volume label command: a Drive TextBox with a folder browser at
''' position 2, then Help at position 3.
''' </summary>
Module VolumeLabel
    Function InitializeVolumeLabelData() As MyCommandItemCollection
        Dim MyCommandItemCollection As New MyCommandItemCollection
        MyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollection.IsEndOfBranch = True
        MyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim MyCommandItem As New MyCommandItem
        Dim cmdItemIndex As Integer = -1
        ' The position starts at 1 and is increased before each item, so the first item gets
        ' position 2.
        Dim cmdItemSyntaxPosition As Integer = 1

        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' Drive sets no Switch and no IsRequired, and it sits at index 0.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Drive" : MyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Folder : MyCommandItem.InputControlType = InputControlTypeEnum.TextBox : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem
    
        ' Help is built with New rather than InitializeMyCommandItem, so only the fields set on
        ' the next line are added to what New gives.
        Dim HelpCommandItem As New MyCommandItem
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        HelpCommandItem.Index = cmdItemIndex : HelpCommandItem.DisplayName = "Help" : HelpCommandItem.Switch = "/?" : HelpCommandItem.ExecuteOnDBLClick = True : HelpCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_ : HelpCommandItem.IsHelpItem = True : HelpCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = HelpCommandItem
    
        ' Two items, so Count = 1 + 1 = 2.
        MyCommandItemCollection.Count = cmdItemIndex + 1

        Return MyCommandItemCollection
    End Function
End Module
