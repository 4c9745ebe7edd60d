''' <summary>
''' Builds the item collection for the w32tm /debug branch, whose six items follow the syntax in the
''' header: the Disable and Enable check boxes first, then the file name, log size and log entries
''' text boxes, and a Truncate check box. It uses the same build steps as the other W32Time modules,
''' advancing itemIx and synPos before each ReDim Preserve and store, so Index runs 0 to 5 and
''' SyntaxPosition 3 to 8 in block order. Unlike the /config, /query and /resync collections, it
''' holds no shared computer-switch item.
''' </summary>
Module W32Time_Debug
    '======================================================================================
    ' Name: W32Time_Debug
    ' Purpose: Control the Time service debug logging and level of information that it logs in a debug log file.
    ' Syntax: w32tm /debug [{/enable | /disable | /file:<file_name> | /size:<bytes> | /entries:<entryname>[,<entryname>...]}]
    '======================================================================================
    Function InitializeW32TimeDebugData() As MyCommandItemCollection
        Dim oW32TimeDebug As New MyCommandItemCollection
        With oW32TimeDebug
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 is outside the indices 0 to 5 given below, so no item is selected when the
            ' collection is returned.
            .CurrentlySelectedItemIndex = -1
            Dim oCmdItem As New MyCommandItem
            Dim itemIx As Integer = -1
            Dim synPos As Integer = 2 'syntax position

            'disable
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx
            oCmdItem.DisplayName = "Disable"
            oCmdItem.Switch = "/disable"
            ' Disable and Enable each name the other's switch in ExclusiveList, so the pair is
            ' linked in both directions; renaming either switch means changing the other item's
            ' list as well.
            oCmdItem.ExclusiveList = "/enable-"
            oCmdItem.InputControlType = InputControlTypeEnum.CheckBox
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx)
            .Item(itemIx) = oCmdItem

            'enable
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx
            oCmdItem.DisplayName = "Enable"
            oCmdItem.Switch = "/enable"
            oCmdItem.ExclusiveList = "/disable-"
            oCmdItem.InputControlType = InputControlTypeEnum.CheckBox
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx)
            .Item(itemIx) = oCmdItem

            'file
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx
            oCmdItem.DisplayName = "File name"
            oCmdItem.Switch = "/file:"
            ' File name, size and entries carry the same DependencyPolicies string naming /enable,
            ' while Truncate below uses a different one, so copy the right string when adding an
            ' item to this group.
            oCmdItem.DependencyPolicies = "/enable^13~24"
            oCmdItem.AutoQuote = True
            oCmdItem.InputControlType = InputControlTypeEnum.TextBox
            ' Only this item in the collection sets BrowseDialogType, pairing its text box with a
            ' file-open dialog.
            oCmdItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            oCmdItem.ConcatenateTextValueToPrevText = True
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx)
            .Item(itemIx) = oCmdItem

            'size
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx
            oCmdItem.DisplayName = "Circular loging max size (bytes)"
            oCmdItem.Switch = "/size:"
            oCmdItem.DependencyPolicies = "/enable^13~24"
            oCmdItem.AutoQuote = True
            oCmdItem.InputControlType = InputControlTypeEnum.TextBox
            oCmdItem.ConcatenateTextValueToPrevText = True
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx)
            .Item(itemIx) = oCmdItem

            'entries
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx
            oCmdItem.DisplayName = "Log entries"
            oCmdItem.Switch = "/entries:"
            oCmdItem.DependencyPolicies = "/enable^13~24"
            oCmdItem.AutoQuote = True
            oCmdItem.InputControlType = InputControlTypeEnum.TextBox
            oCmdItem.ConcatenateTextValueToPrevText = True
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx)
            .Item(itemIx) = oCmdItem

            'truncate
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx
            oCmdItem.DisplayName = "Truncate if file exists"
            ' Truncate's switch has no colon, so like the two check boxes above it sets no
            ' ConcatenateTextValueToPrevText and no AutoQuote.
            oCmdItem.DependencyPolicies = "/enable^14~24"
            oCmdItem.Switch = "/truncate"
            oCmdItem.InputControlType = InputControlTypeEnum.CheckBox
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx)
            .Item(itemIx) = oCmdItem

            ' Six blocks leave itemIx at 5, so Count is 6.
            .Count = itemIx + 1
        End With
        Return oW32TimeDebug
    End Function
End Module ' Debug - Control the Time service debug logging and level of information that it logs in a debug log file.
