Imports Microsoft.Win32

Module OpenFiles_Query
    ''' <summary>
    ''' Returns the whole option list for this branch in one pass. Each option takes the next Index,
    ''' counting from 0, and the next SyntaxPosition, counting from 4. It is appended by growing the
    ''' Item array one slot at a time, and Count is set only after the last item is in.
    ''' </summary>
    Public Function InitializeOpenFilesQueryData() As MyCommandItemCollection
        Dim myParentItem As New MyCommandItemCollection
        myParentItem.ExtractDataOfSelectedItemOnly = False
        myParentItem.IsEndOfBranch = True
        ' The list starts with no item selected, since -1 is below the lowest item index of 0.
        myParentItem.CurrentlySelectedItemIndex = -1

        Dim myItem As New MyCommandItem
        ' Starting at -1 means the increment before each item gives 0 for the first one, so Index
        ' always equals the item's array slot.
        Dim itemIndex As Integer = -1
        ' As in the other OpenFiles branches, the first option gets syntax position 4.
        Dim syntaxPosition As Integer = 3

        itemIndex += 1
        ' Both counters advance together before every item, so SyntaxPosition stays at Index plus
        ' 4 throughout this list.
        syntaxPosition += 1

        ' ReDim Preserve raises the upper bound to itemIndex, which adds one slot and keeps the
        ' items already stored, so the assignment that follows lands inside the array.
        ReDim Preserve myParentItem.Item(itemIndex)
        ' The shared server item's Index and SyntaxPosition are overwritten here so it sits at
        ' index 0, position 4 of this list.
        myParentItem.Item(itemIndex) = _Openfiles_server_Shared_Switch.InitializeOpenfilesServerSharedSwitchData
        myParentItem.Item(itemIndex).Index = itemIndex
        myParentItem.Item(itemIndex).SyntaxPosition = syntaxPosition


        ' Each option starts from what InitializeMyCommandItem returns, so no settings are carried
        ' over from the previous option.
        myItem = InitializeMyCommandItem()

        itemIndex += 1
        syntaxPosition += 1
        With myItem
            .Index = itemIndex
            .DisplayName = "[domain\]user"
            .Switch = "/u"
            ' Only this option sets a BrowseDialogType here; the other options keep whatever
            ' InitializeMyCommandItem gives them.
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With

        ReDim Preserve myParentItem.Item(itemIndex)
        myParentItem.Item(itemIndex) = myItem

        myItem = InitializeMyCommandItem()

        itemIndex += 1
        syntaxPosition += 1
        With myItem
            .Index = itemIndex
            .DisplayName = "Password"
            .Switch = "/p"
            ' IsPassword is set only on this /p text box.
            .IsPassword = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve myParentItem.Item(itemIndex)
        myParentItem.Item(itemIndex) = myItem

        myItem = InitializeMyCommandItem()

        itemIndex += 1
        syntaxPosition += 1
        With myItem
            .Index = itemIndex
            .DisplayName = "Output Format"
            .Switch = "/fo"
            With .ComboBoxItems
                ' Count must match the slots that ReDim creates. An upper bound of 2 gives three
                ' entries, 0 to 2.
                .Count = 3
                ReDim .Item(2)
                With .Item(0)
                    .DisplayName = "CSV"
                    .Switch = "csv"
                End With
                With .Item(1)
                    .DisplayName = "List"
                    .Switch = "list"
                End With
                With .Item(2)
                    .DisplayName = "Table"
                    .Switch = "table"
                End With
            End With
            ' As a ComboBox, this item offers the three entries above, and each entry carries its
            ' own Switch text (csv, list or table) alongside the item's /fo Switch.
            .InputControlType = InputControlTypeEnum.ComboBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve myParentItem.Item(itemIndex)
        myParentItem.Item(itemIndex) = myItem



        myItem = InitializeMyCommandItem()

        itemIndex += 1
        syntaxPosition += 1
        With myItem
            .Index = itemIndex
            .DisplayName = "No Column Header"
            .Switch = "/nh"
            ' The entries are comma-separated and name /fo with the combo values "csv" and
            ' "table". Changing those switch strings on the /fo combo means updating this text.
            ' "list" is not named.
            .DependencyPolicies = "/fo csv^14~24,/fo table^14~24"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve myParentItem.Item(itemIndex)
        myParentItem.Item(itemIndex) = myItem

        myItem = InitializeMyCommandItem()

        itemIndex += 1
        syntaxPosition += 1
        With myItem
            .Index = itemIndex
            .DisplayName = "Verbose Output"
            .Switch = "/v"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve myParentItem.Item(itemIndex)
        myParentItem.Item(itemIndex) = myItem


        ' Help is created with New rather than InitializeMyCommandItem, so it starts from the
        ' type's own defaults; it ends at Index 6 and SyntaxPosition 10.
        Dim helpItem As New MyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        With helpItem
            .Index = itemIndex
            .DisplayName = "Help"
            .Switch = "/?"
            ' ExecuteOnDBLClick and IsHelpItem are set only on this item, which also takes the
            ' help colour instead of the group-2 colour used by the five options built in this
            ' function.
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve myParentItem.Item(itemIndex)
        myParentItem.Item(itemIndex) = helpItem

        ' Seven items, so Count is 7: server, /u, /p, /fo, /nh, /v and Help.
        myParentItem.Count = itemIndex + 1

        ' The caller gets the finished collection with item slots 0 to 6, matching Count.
        Return myParentItem
    End Function

End Module
