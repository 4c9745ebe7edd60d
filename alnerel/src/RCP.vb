Imports Microsoft.Win32

Module Rcp
    ''' <summary>
    ''' Builds this branch's option list the same way: Index from 0 and SyntaxPosition from 3 rise
    ''' together, so SyntaxPosition is always Index plus 3. The Item array grows by ReDim Preserve
    ''' before each store, and Count is set last.
    ''' </summary>
    Public Function InitializeRcpData() As MyCommandItemCollection
        Dim myParentItem As New MyCommandItemCollection
        myParentItem.ExtractDataOfSelectedItemOnly = False
        myParentItem.IsEndOfBranch = True
        ' -1 is below the lowest slot, 0, so no item starts out selected.
        myParentItem.CurrentlySelectedItemIndex = -1

        Dim myItem As New MyCommandItem
        Dim itemIndex As Integer = -1
        ' Starting at 2 puts Transfer Mode at syntax position 3. Positions then run up to 9, with
        ' Help last.
        Dim syntaxPosition As Integer = 2

        ' The first option is filled from InitializeMyCommandItem, replacing the item created with
        ' New above.
        myItem = InitializeMyCommandItem()

        itemIndex += 1
        syntaxPosition += 1
        With myItem
            .Index = itemIndex
            .DisplayName = "Transfer Mode"
            ' This item has no Switch of its own. The chosen combo value (-a or -b) is itself a
            ' switch, and its text colour is tied to the switch colour.
            .ForceTextValueColorToSwitchColor = True
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Count 2 matches ReDim Item(1), which gives slots 0 and 1.
            .ComboBoxItems.Count = 2
            ' Plain ReDim is enough because the fresh item has no combo entries to keep, and it
            ' must come before the assignments to Item(0) and Item(1).
            ReDim .ComboBoxItems.Item(1)
            .ComboBoxItems.Item(0).DisplayName = "ASCII"
            .ComboBoxItems.Item(0).Switch = "-a"
            .ComboBoxItems.Item(1).DisplayName = "Binary"
            ' Picking ASCII, entry 0, gives -a, and picking Binary, entry 1, gives -b.
            .ComboBoxItems.Item(1).Switch = "-b"
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ' The combo's two entries are complete before the item is stored at slot 0.
        ReDim Preserve myParentItem.Item(itemIndex)
        myParentItem.Item(itemIndex) = myItem

        myItem = InitializeMyCommandItem()

        itemIndex += 1
        syntaxPosition += 1
        With myItem
            .Index = itemIndex
            .DisplayName = "Transfer Hidden Files"
            ' -h and -r are independent check boxes, at positions 4 and 5.
            .Switch = "-h"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve myParentItem.Item(itemIndex)
        myParentItem.Item(itemIndex) = myItem

        myItem = InitializeMyCommandItem()

        itemIndex += 1
        syntaxPosition += 1
        With myItem
            .Index = itemIndex
            .DisplayName = "Copy Contents Of All Sub-directories"
            .Switch = "-r"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve myParentItem.Item(itemIndex)
        myParentItem.Item(itemIndex) = myItem

        myItem = InitializeMyCommandItem()

        itemIndex += 1
        syntaxPosition += 1
        With myItem
            .Index = itemIndex
            ' Source and Path\Destination are required, but the [host][.user:] entry between them
            ' is not. Their order here fixes their syntax positions: 6, 7 and 8.
            .DisplayName = "[host][.user:]source"
            ' IsRequired is set on only two items: this one and Path\Destination.
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve myParentItem.Item(itemIndex)
        myParentItem.Item(itemIndex) = myItem

        myItem = InitializeMyCommandItem()

        itemIndex += 1
        syntaxPosition += 1
        With myItem
            .Index = itemIndex
            ' This item has neither a Switch nor IsRequired, so it is an optional text entry at
            ' position 7.
            .DisplayName = "[host][.user:]"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve myParentItem.Item(itemIndex)
        myParentItem.Item(itemIndex) = myItem

        myItem = InitializeMyCommandItem()

        itemIndex += 1
        syntaxPosition += 1
        With myItem
            .Index = itemIndex
            .DisplayName = "Path\Destination"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve myParentItem.Item(itemIndex)
        myParentItem.Item(itemIndex) = myItem

        ' Help is created with New, not InitializeMyCommandItem, and lands at Index 6,
        ' SyntaxPosition 9.
        Dim helpItem As New MyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        With helpItem
            .Index = itemIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            ' Only Help takes the help colour; the six items before it all use the group-1 colour.
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve myParentItem.Item(itemIndex)
        myParentItem.Item(itemIndex) = helpItem

        ' Seven items, so Count is 7.
        myParentItem.Count = itemIndex + 1

        ' The returned collection holds slots 0 to 6, matching Count.
        Return myParentItem
    End Function

End Module
