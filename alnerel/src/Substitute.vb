''' <summary>
''' Builds a single-level leaf argument list for the substitute command. It holds a required virtual
''' drive, a physical drive item that browses for a folder, a /d CheckBox to delete the virtual
''' drive, and Help. Positions start at 1 and are increased before each item, giving positions 2
''' through 5 and indices 0 through 3.
''' </summary>
Module Substitute
    Function InitializeSubstituteData() As MyCommandItemCollection
        Dim MyCommandItemCollection As New MyCommandItemCollection
        MyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollection.IsEndOfBranch = True
        MyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim MyCommandItem As New MyCommandItem
        Dim cmdItemIndex As Integer = -1
        Dim cmdItemSyntaxPosition As Integer = 1
        
        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' This item and the next set no Switch, and this one is the only item here flagged
        ' IsRequired.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Virtual Drive" : MyCommandItem.IsRequired = True : MyCommandItem.InputControlType = InputControlTypeEnum.TextBox : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem
        
        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' The ExclusiveList names /d, and the /d item's ExclusiveList names this item by its
        ' DisplayName, since this item has no Switch. Renaming either the label or the switch
        ' breaks the pairing.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Physical Drive" : MyCommandItem.ExclusiveList = "/d-" : MyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Folder : MyCommandItem.InputControlType = InputControlTypeEnum.TextBox : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem
    
        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' A CheckBox at position 4 whose exclusion text has to keep matching the 'Physical Drive'
        ' label above.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Delete Virtual Drive" : MyCommandItem.ExclusiveList = "-Physical Drive-" : MyCommandItem.Switch = "/d" : MyCommandItem.InputControlType = InputControlTypeEnum.CheckBox : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem
    
        ' Help is made with New rather than InitializeMyCommandItem, so it carries only the fields
        ' set on the next line beyond what New gives.
        Dim HelpCommandItem As New MyCommandItem
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        HelpCommandItem.Index = cmdItemIndex : HelpCommandItem.DisplayName = "Help" : HelpCommandItem.Switch = "/?" : HelpCommandItem.ExecuteOnDBLClick = True : HelpCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_ : HelpCommandItem.IsHelpItem = True : HelpCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = HelpCommandItem
    
        ' Count = 3 + 1 = 4.
        MyCommandItemCollection.Count = cmdItemIndex + 1

        Return MyCommandItemCollection
    End Function
End Module
