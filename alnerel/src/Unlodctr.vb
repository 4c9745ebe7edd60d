''' <summary>
''' Builds the command-item collection for the Unlodctr command: a positional Driver value, three
''' switch items (/m:, /g:, /p:) and a help item. Each block takes a fresh item from
''' InitializeMyCommandItem and gives it a running index and a syntax position. It then appends the
''' item to the collection's Item array, so the order of the blocks sets both the array order and
''' the syntax positions.
''' </summary>
Module Unlodctr


    Public Function InitializeUnlodctrData() As MyCommandItemCollection
        ' The With block fills the function's implicit return variable, and that variable is what
        ' the function returns, since there is no explicit Return.
        With InitializeUnlodctrData

            Dim oT As MyCommandItem

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            ' Both counters are incremented before each use. With i starting at -1, the items get
            ' indexes 0 through 4, and with the syntax position starting at 1, they get positions
            ' 2 through 6.
            Dim i As Integer = -1
            Dim myConst_SyntaxPositionValue As Integer = 1

            'user input control for first command-item

            oT = InitializeMyCommandItem()
            i += 1
            myConst_SyntaxPositionValue += 1
            oT.Index = i
            oT.DisplayName = "Driver"
            ' Each of the four input items names the other three in both DependencyPolicies and
            ' ExclusiveList. Driver has no switch, so it is referred to by its display name, and
            ' the others by their switches.
            oT.DependencyPolicies = "/m:^14~0,/g:^14~0,/p:^14~0"
            oT.ExclusiveList = "/m:-/g:-/p:-"
            oT.InputControlType = InputControlTypeEnum.TextBox
            oT.IsRequired = True
            oT.AutoQuote = True
            oT.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oT.SyntaxPosition = myConst_SyntaxPositionValue
            ' ReDim Preserve grows the array by one slot and keeps the earlier items, so the new
            ' item lands at index i.
            ReDim Preserve .Item(i)
            .Item(i) = oT

            oT = InitializeMyCommandItem()
            i += 1
            myConst_SyntaxPositionValue += 1
            oT.Index = i
            oT.DisplayName = "Manifest"
            oT.Switch = "/m:"
            oT.DependencyPolicies = "Driver^14~0,/g:^14~0,/p:^14~0"
            oT.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            oT.ExclusiveList = "-Driver-/g:-/p:-"
            oT.InputControlType = InputControlTypeEnum.TextBox
            oT.IsRequired = True
            oT.AutoQuote = True
            ' Manifest, Provider GUID and Provider Name set ConcatenateTextValueToPrevText, but
            ' Driver does not.
            oT.ConcatenateTextValueToPrevText = True
            oT.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oT.SyntaxPosition = myConst_SyntaxPositionValue
            ReDim Preserve .Item(i)
            .Item(i) = oT

            oT = InitializeMyCommandItem()
            i += 1
            myConst_SyntaxPositionValue += 1
            oT.Index = i
            oT.DisplayName = "Provider GUID"
            oT.Switch = "/g:"
            oT.DependencyPolicies = "Driver^14~0,/m:^14~0,/p:^14~0"
            oT.ExclusiveList = "-Driver-/m:-/p:-"
            oT.InputControlType = InputControlTypeEnum.TextBox
            oT.IsRequired = True
            oT.AutoQuote = True
            oT.ConcatenateTextValueToPrevText = True
            oT.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oT.SyntaxPosition = myConst_SyntaxPositionValue
            ReDim Preserve .Item(i)
            .Item(i) = oT

            oT = InitializeMyCommandItem()
            i += 1
            myConst_SyntaxPositionValue += 1
            oT.Index = i
            oT.DisplayName = "Provider Name"
            oT.Switch = "/p:"
            oT.DependencyPolicies = "Driver^14~0,/m:^14~0,/g:^14~0"
            oT.ExclusiveList = "-Driver-/m:-/g:-"
            oT.InputControlType = InputControlTypeEnum.TextBox
            oT.IsRequired = True
            oT.AutoQuote = True
            oT.ConcatenateTextValueToPrevText = True
            oT.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oT.SyntaxPosition = myConst_SyntaxPositionValue
            ReDim Preserve .Item(i)
            .Item(i) = oT


            ' The help item is not built through InitializeMyCommandItem; only the fields set
            ' below are given values here, and it is flagged with IsHelpItem and
            ' ExecuteOnDBLClick.
            Dim oMyHelp As MyCommandItem
            i += 1
            myConst_SyntaxPositionValue += 1
            oMyHelp.Index = i
            oMyHelp.DisplayName = "Help"
            oMyHelp.Switch = "/?"
            oMyHelp.ExecuteOnDBLClick = True
            oMyHelp.PermanentBgColor = globalHelpItemBackgroundColoR_
            oMyHelp.IsHelpItem = True
            oMyHelp.SyntaxPosition = myConst_SyntaxPositionValue
            ReDim Preserve .Item(i)
            .Item(i) = oMyHelp

            ' Count is one more than the last index: i ends at 4, so Count is 5, the length of the
            ' Item array.
            .Count = i + 1

        End With
    End Function

End Module
