''' <summary>
''' Builds the table of input items that describes the icacls command: path boxes for a directory, a
''' file and an ACL file, SID and user boxes, an Operation combo box whose values are the icacls
''' operation switches, option check boxes and a closing help item. Each block makes an item with
''' InitializeMyCommandItem and sets its display text, switch, dependency list and control type. It
''' then stores the item in the next slot of the collection's Item array. The shared counter
''' globalNextSyntaxPosition_ sets the base from which every item's syntax position counts up, and
''' IncrementComboIndex numbers the entries of each combo box. The order of the blocks fixes both
''' the item indexes and the syntax positions.
''' </summary>
Module ICACLS

    ''' <summary>
    ''' Returns a collection whose Item array holds 18 entries, indexes 0 to 17, with Count set to
    ''' 18. Besides the return value, globalNextSyntaxPosition_ ends one higher than it was before
    ''' the call.
    ''' </summary>
    Public Function InitializeICACLSData() As MyCommandItemCollection
        Dim newItem As MyCommandItem = Nothing, dataItemX As MyCommandItemCollection = Nothing
        dataItemX.ExtractDataOfSelectedItemOnly = False
        dataItemX.IsEndOfBranch = True  'setting is only done in the subroutine for each executable
        dataItemX.CurrentlySelectedItemIndex = -1   ' initialize
        ' Both counters start at -1, so the first "+= 1" in each block gives item index 0.
        ' syntaxPosition is overwritten right after with the shared counter.
        Dim itemIndex As Integer = -1, syntaxPosition As Integer = -1
        ' The shared counter is bumped before it is copied. With globalNextSyntaxPosition_ at 10
        ' on entry, it becomes 11 and the items below get syntax positions 12, 13 and so on, up to
        ' 29 for the help item.
        globalNextSyntaxPosition_ += 1
        syntaxPosition = globalNextSyntaxPosition_
        'urls>> http://technet.microsoft.com/en-us/library/cc731904(WS.10).aspx

        '-------------
        newItem = InitializeMyCommandItem()
        ' Every block starts with this step, so index and syntax position move in lockstep and
        ' item k gets base + 1 + k. Leaving it out of one block would make that block overwrite
        ' the previous slot.
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "directory"
        ' Dependency entries are comma-separated and each pairs a switch with the suffix "^1~2".
        ' Here the only entry is /restore, one of the values of the Operation combo box below.
        newItem.DependencyPolicies = "/restore^1~2"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.BrowseDialogType = BrowseDialogTypeStruct.Folder ' needed to show dir dialog, instead of file.. and extensions data
        newItem.IsRequired = True
        newItem.AutoQuote = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ' ReDim Preserve grows the array to itemIndex + 1 slots and keeps the items already
        ' stored, so the array is one longer after each block. It has to come after the index
        ' increment, or the assignment below would land past the end.
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back

        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "Substitute SID"
        newItem.Switch = "/substitute"
        newItem.DependencyPolicies = "/restore^1~2"
        newItem.InputControlType = InputControlTypeEnum.CheckBox
        newItem.AutoQuote = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back

        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "Old SID and new SID"
        ' Unlike the other dependency lists, this one names "/substitute", the switch of the
        ' Substitute SID check box just above, not an Operation combo value.
        newItem.DependencyPolicies = "/substitute^1~2"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.IsRequired = True ' needed
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back

        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "File Name"
        ' Lists nine of the ten Operation values, all but /restore; the directory item lists
        ' /restore alone.
        newItem.DependencyPolicies = "/remove^1~2,/setintegritylevel^1~2,/deny^1~2,/grant^1~2,/save^1~2,/reset^1~2,/verify^1~2,/findsid^1~2,/setowner^1~2"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen ' needed to show open file dialog, instead of file.. and extensions data
        newItem.IsRequired = True
        newItem.AutoQuote = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back
        'START initialize combobox of items
        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "Operation"
        newItem.ForceTextValueColorToSwitchColor = True
        newItem.InputControlType = InputControlTypeEnum.ComboBox
        ' The Operation combo sets no DependencyPolicies of its own, while every item below except
        ' Help names its values in theirs.
        newItem.IsRequired = True

        ' All three combo lists in this module are preceded by this (True, True) call, and each
        ' entry then takes its index from a no-argument call. The order of the SetComboBoxData
        ' lines therefore fixes each entry's index.
        IncrementComboIndex(True, True)
        ' The second argument is the switch string, such as /setintegritylevel, that later items
        ' name in their dependency lists.
        SetComboBoxData(newItem.ComboBoxItems, "add an integrity ACE to all matching files", "/setintegritylevel", IncrementComboIndex())
        SetComboBoxData(newItem.ComboBoxItems, "deny user access rights", "/deny", IncrementComboIndex())
        SetComboBoxData(newItem.ComboBoxItems, "find all matching names that contain an ACL explicitly mentioning SID", "/findsid", IncrementComboIndex())
        SetComboBoxData(newItem.ComboBoxItems, "Find all files with ACLs not canonical or have lengths inconsistent with ACE counts", "/verify", IncrementComboIndex())
        SetComboBoxData(newItem.ComboBoxItems, "grant user access rights", "/grant", IncrementComboIndex())
        SetComboBoxData(newItem.ComboBoxItems, "replace acls with default inherited acls for all matching files", "/reset", IncrementComboIndex())
        SetComboBoxData(newItem.ComboBoxItems, "remove all occurrences of SID in an ACL", "/remove", IncrementComboIndex())
        SetComboBoxData(newItem.ComboBoxItems, "restore stored acls", "/restore", IncrementComboIndex())
        SetComboBoxData(newItem.ComboBoxItems, "save acls for the all matching names", "/save", IncrementComboIndex())
        SetComboBoxData(newItem.ComboBoxItems, "set the owner of all matching names", "/setowner", IncrementComboIndex())

        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back
        ' END initialize combobox of items

        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "replace any previouly granted explicit permissions"
        newItem.Switch = ":r"    '! we don't want to send the display name to the cmd line, we want the value : 'newItem.ValueToAppend = mValue'
        ' This flag is set only here and on the remove-rights combo box. Both items carry a
        ' colon-prefixed switch (":r", ":g", ":d") rather than a slash switch.
        newItem.ConcatenateSwitchToPrevText = True
        newItem.DependencyPolicies = "/grant^1~2"
        newItem.InputControlType = InputControlTypeEnum.CheckBox
        newItem.AutoQuote = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back
        '------

        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "SID:permission"
        ' Shared by /deny and /grant, so one SID:permission box serves both operations.
        newItem.DependencyPolicies = "/deny^1~2,/grant^1~2"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.IsRequired = True
        newItem.AutoQuote = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back
        'START initialize cbitem
        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "CI / OI"
        newItem.DependencyPolicies = "/setintegritylevel^1~2"
        newItem.ForceTextValueColorToSwitchColor = True
        newItem.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(newItem.ComboBoxItems, "CI", "(ci)", IncrementComboIndex())
        SetComboBoxData(newItem.ComboBoxItems, "OI", "(oi)", IncrementComboIndex())
        ' Set only on this item in the module. The item directly after it, Level : policy, carries
        ' the same /setintegritylevel dependency, so reordering these blocks changes which item
        ' follows.
        newItem.AppendToNextText = True

        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back
        'END initialize combobox of items

        'START initialize cbitem
        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "Level : policy"
        newItem.DependencyPolicies = "/setintegritylevel^1~2"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.IsRequired = True
        newItem.AutoQuote = True

        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back
        'START initialize cbitem
        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "remove granted / denied rights to SID"
        newItem.DependencyPolicies = "/remove^1~2"
        newItem.ForceTextValueColorToSwitchColor = True
        newItem.InputControlType = InputControlTypeEnum.ComboBox

        IncrementComboIndex(True, True)
        SetComboBoxData(newItem.ComboBoxItems, "remove all occurrences of granted rights to the SID", ":g", IncrementComboIndex())
        SetComboBoxData(newItem.ComboBoxItems, "remove all occurrences of denied rights to the SID", ":d", IncrementComboIndex())
        ' The remove-rights combo is the only item in the module with both concatenation flags
        ' set.
        newItem.ConcatenateTextValueToPrevText = True
        newItem.ConcatenateSwitchToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back
        'END initialize combobox of items

        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "SID"
        ' One SID box serves both /remove and /findsid. Its Users browse type is shared with the
        ' user name box of /setowner.
        newItem.DependencyPolicies = "/remove^1~2,/findsid^1~2"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        newItem.IsRequired = True
        newItem.AutoQuote = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back
        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "ACL file"
        ' One ACL file box is listed under both /save and /restore, and it uses the save-file
        ' dialog in either case.
        newItem.DependencyPolicies = "/save^1~2,/restore^1~2"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave ' needed to show savefile dialog, instead of file.. and extensions data
        newItem.IsRequired = True
        newItem.AutoQuote = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back
        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "user name"
        newItem.DependencyPolicies = "/setowner^1~2"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        newItem.IsRequired = True
        newItem.AutoQuote = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back
        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "operate on all matching files/directories"
        newItem.Switch = "/t"    '! we don't want to send the display name to the cmd line, we want the value : 'newItem.ValueToAppend = mValue'
        ' Lists the same nine operations as the File Name item and leaves out /restore, whereas
        ' the /c, /l and /q items below also include /restore.
        newItem.DependencyPolicies = "/setintegritylevel^1~2,/grant^1~2,/deny^1~2,/setowner^1~2,/remove^1~2,/reset^1~2,/verify^1~2,/findsid^1~2,/save^1~2"

        newItem.InputControlType = InputControlTypeEnum.CheckBox
        newItem.AutoQuote = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back
        '--------
        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "continue on all file errors"
        newItem.Switch = "/c"    '! we don't want to send the display name to the cmd line, we want the value : 'newItem.ValueToAppend = mValue'
        newItem.DependencyPolicies = "/setintegritylevel^1~2,/grant^1~2,/deny^1~2,/setowner^1~2,/remove^1~2,/reset^1~2,/verify^1~2,/findsid^1~2,/save^1~2,/save^1~2,/restore^1~2"

        newItem.InputControlType = InputControlTypeEnum.CheckBox
        newItem.AutoQuote = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back
        '--------------
        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "operate on symbolic link"
        newItem.Switch = "/l"    '! we don't want to send the display name to the cmd line, we want the value : 'newItem.ValueToAppend = mValue'
        newItem.DependencyPolicies = "/setintegritylevel^1~2,/grant^1~2,/deny^1~2,/setowner^1~2,/remove^1~2,/reset^1~2,/verify^1~2,/findsid^1~2,/save^1~2,/save^1~2,/restore^1~2"

        newItem.InputControlType = InputControlTypeEnum.CheckBox
        newItem.AutoQuote = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back
        '--------------
        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "supress success messages"
        newItem.Switch = "/q"    '! we don't want to send the display name to the cmd line, we want the value : 'newItem.ValueToAppend = mValue'
        newItem.DependencyPolicies = "/setintegritylevel^1~2,/grant^1~2,/deny^1~2,/setowner^1~2,/remove^1~2,/reset^1~2,/verify^1~2,/findsid^1~2,/save^1~2,/save^1~2,/restore^1~2"

        newItem.InputControlType = InputControlTypeEnum.CheckBox
        newItem.AutoQuote = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back

        ' The help item is not built through InitializeMyCommandItem and sets only the fields
        ' below. With 17 items before it, its index is 17.
        Dim helpItem As MyCommandItem = Nothing
        itemIndex += 1 : syntaxPosition += 1
        helpItem.Index = itemIndex
        helpItem.DisplayName = "Help"
        ' It is the only item here flagged as a help item, and it takes the help background color
        ' instead of the group color used on every other item.
        helpItem.Switch = "/?"
        helpItem.ExecuteOnDBLClick = True
        helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True
        helpItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = helpItem ' set back

        ' With the 18 items above, itemIndex ends at 17 and Count becomes 18, matching the array
        ' length after the last ReDim Preserve.
        dataItemX.Count = itemIndex + 1    ' !! item count gets the index of the last valid+1
        Return dataItemX
    End Function
End Module
