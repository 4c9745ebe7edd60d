''' <summary>
''' Fills a MyCommandItemCollection for the label command, growing the Item array one slot per item
''' with ReDim Preserve. Two counters move in step: c_i gives each item's slot and Index, and c_si
''' its SyntaxPosition, which stays one above c_i. The first five items start from
''' InitializeMyCommandItem and name each other through ExclusiveList and DependencyPolicies by
''' Switch or DisplayName. Count is set only once, at the end, from the last c_i.
''' </summary>
Module Label
    
''' <summary>
''' Builds the label options as two branches: Drive with the first Label, or /mp with Volume and the
''' second Label. Positions run from 2 to 7, with Help last.
''' </summary>
Function InitializeLabelData() As MyCommandItemCollection

        Dim c_Item As New MyCommandItem

        With InitializeLabelData

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            ' c_i starts at -1 and c_si at 1, and both rise before each item, so Drive lands in
            ' slot 0 at position 2 and Help in slot 5 at position 7.
            dim c_i as integer = -1
            dim c_si as integer = 1


            c_Item = InitializeMyCommandItem()
            c_i += 1 : c_si +=1
            c_Item.Index = c_i
            c_Item.DisplayName = "Drive"
            ' Drive on one side and /mp and Volume on the other exclude each other through these
            ' lists.
            c_Item.ExclusiveList = "/mp-volume-"
            c_Item.BrowseDialogType = BrowseDialogTypeStruct.Folder
            c_Item.InputControlType = InputControlTypeEnum.TextBox
            c_Item.PermanentBgColor =globalItemGroup_1_BackgroundColoR_
            c_Item.SyntaxPosition = c_si
            ' Preserve keeps the items already stored; without it each resize would drop the
            ' earlier slots.
            ReDim Preserve .Item(c_i)
            .Item(c_i) = c_Item
            
            c_Item = InitializeMyCommandItem()
            c_i += 1 : c_si +=1
            c_Item.Index = c_i
            c_Item.DisplayName = "Label"
            ' This Label's policy is keyed by the Drive item's display name, while the second
            ' Label's policies are keyed by Volume and /mp, which ties each Label to its own
            ' branch.
            c_Item.DependencyPolicies = _
                "Drive^14~24"
            c_Item.BrowseDialogType = BrowseDialogTypeStruct.Folder
            c_Item.InputControlType = InputControlTypeEnum.TextBox
            ' Only this Label joins its text to the preceding Drive value. The second Label does
            ' not.
            c_Item.ConcatenateTextValueToPrevText = True
            c_Item.PermanentBgColor =globalItemGroup_1_BackgroundColoR_
            c_Item.SyntaxPosition = c_si
            ReDim Preserve .Item(c_i)
            .Item(c_i) = c_Item
  
            c_Item = InitializeMyCommandItem()
            c_i += 1 : c_si +=1
            c_Item.Index = c_i
            c_Item.DisplayName = "Treat As Mount Point Or Volume Name"
            c_Item.Switch = "/mp"
            ' /mp and Volume both exclude Drive by its display name, so renaming Drive means
            ' editing both lists.
            c_Item.ExclusiveList = "-Drive-"
            c_Item.InputControlType = InputControlTypeEnum.CheckBox
            c_Item.PermanentBgColor =globalItemGroup_1_BackgroundColoR_
            c_Item.SyntaxPosition = c_si
            ReDim Preserve .Item(c_i)
            .Item(c_i) = c_Item

            c_Item = InitializeMyCommandItem()
            c_i += 1 : c_si +=1
            c_Item.Index = c_i
            c_Item.DisplayName = "Volume"
            c_Item.ExclusiveList = "-Drive-"
            c_Item.BrowseDialogType = BrowseDialogTypeStruct.Folder
            c_Item.InputControlType = InputControlTypeEnum.TextBox
            c_Item.AutoQuote = True
            c_Item.PermanentBgColor =globalItemGroup_1_BackgroundColoR_
            c_Item.SyntaxPosition = c_si
            ReDim Preserve .Item(c_i)
            .Item(c_i) = c_Item

            c_Item = InitializeMyCommandItem()
            c_i += 1 : c_si +=1
            c_Item.Index = c_i
            c_Item.DisplayName = "Label"
            c_Item.DependencyPolicies = _
                "Volume^14~24,/mp^14~24"
            c_Item.BrowseDialogType = BrowseDialogTypeStruct.Folder
            c_Item.InputControlType = InputControlTypeEnum.TextBox
            c_Item.PermanentBgColor =globalItemGroup_1_BackgroundColoR_
            c_Item.SyntaxPosition = c_si
            ReDim Preserve .Item(c_i)
            .Item(c_i) = c_Item
  
            ' Help is built directly rather than through InitializeMyCommandItem, and it takes the
            ' slot after the second Label.
            c_i += 1 : c_si +=1
            Dim MyHelpItem As New MyCommandItem With _
            {.Index = _
             c_i, .DisplayName = "Help", _
             .Switch = "/?", _
             .ExecuteOnDBLClick = True, _
             .PermanentBgColor = globalHelpItemBackgroundColoR_, _
             .IsHelpItem = True, _
             .SyntaxPosition = c_si}

            ReDim Preserve .Item(c_i)
            .Item(c_i) = MyHelpItem

            ' Count comes from c_i, here 5 + 1 = 6, so an item added before Help is counted
            ' without further edits.
            .Count = c_i + 1

        End With

End Function

End Module
