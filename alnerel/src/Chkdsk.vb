''' <summary>
''' Builds the option list for the chkdsk command as a MyCommandItemCollection. There is a volume or
''' path text box, then switch check boxes, one text-box switch for log size, and a help entry last.
''' Two running counters drive every block: i gives the array index and j gives the syntax position.
''' j is seeded from the shared globalNextSyntaxPosition_. The array grows by one slot per entry,
''' and Count is set only after the last entry from the final index. So the blocks can be reordered,
''' added or removed without editing any fixed size.
''' </summary>
Module Chkdsk

#Region "END OF FILE - DATA FOR CMB"
    Function InitializeChkdskData() As MyCommandItemCollection
        Dim tmpItem As MyCommandItem
        Dim returnItem As New MyCommandItemCollection

        With returnItem
            ' The collection is marked as a branch end that extracts data from all entries rather
            ' than only the selected one. It starts with -1 as its selected index.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            tmpItem = New MyCommandItem

            ' i starts at -1 and is incremented before each entry is filled. The first entry gets
            ' index 0, and after each block i holds the last index used.
            Dim i As Integer = -1
            Dim j As Integer

            ' j continues from the shared globalNextSyntaxPosition_ and is also incremented first.
            ' If that global holds 10, the volume entry gets SyntaxPosition 11 and Fix errors gets
            ' 12. The positions follow array order up to Help at 26.
            j = globalNextSyntaxPosition_

            '---------------------------------------------------------------

            tmpItem = InitializeMyCommandItem()

            'ItemIndex
            i += 1
            j += 1
            tmpItem.Index = i

            ' This is the only entry without a switch. Its value comes from a text box with a
            ' file-open browse dialog, shown in the group 5 colour, while the switch entries use
            ' group 1.
            tmpItem.DisplayName = "Volume/volume path and file name"
            tmpItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            tmpItem.InputControlType = InputControlTypeEnum.TextBox
            tmpItem.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
            tmpItem.SyntaxPosition = j

            ' ReDim Preserve resizes the array to upper bound i and keeps the entries already
            ' stored. Every block repeats this before assigning, so slot i exists when it is
            ' written.
            ReDim Preserve .Item(i)
            .Item(i) = tmpItem
            '---------------------------------------------------------------

            tmpItem = InitializeMyCommandItem()

            'ItemIndex
            i += 1
            j += 1
            tmpItem.Index = i

            tmpItem.DisplayName = "Fix errors"
            ' The plain switches from here on are check boxes that differ only in display name and
            ' switch text.
            tmpItem.Switch = "/F"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = j

            ReDim Preserve .Item(i)
            .Item(i) = tmpItem
            '---------------------------------------------------------------

            tmpItem = InitializeMyCommandItem()

            'ItemIndex
            i += 1
            j += 1
            tmpItem.Index = i

            tmpItem.DisplayName = "Verbose (FAT/FAT32)"
            tmpItem.Switch = "/V"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = j

            ReDim Preserve .Item(i)
            .Item(i) = tmpItem
            '---------------------------------------------------------------

            Dim tmpItemHelp As MyCommandItem
            tmpItemHelp = New MyCommandItem

            '---------------------------------------------------------------

            'ItemIndex
            i += 1
            j += 1
            ' This block takes its index and position from the same counters as its neighbours, so
            ' it lands at index 3.
            tmpItem.Index = i

            tmpItem.DisplayName = "Recover bad sectors"
            tmpItem.Switch = "/R"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = j

            ReDim Preserve .Item(i)
            .Item(i) = tmpItem
            '---------------------------------------------------------------

            tmpItem = InitializeMyCommandItem()

            'ItemIndex
            i += 1
            j += 1
            tmpItem.Index = i

            tmpItem.DisplayName = "Log file size (NTFS)"
            tmpItem.Switch = "/L"
            ' /L is the text-box switch in this list. ':' is its textbox-only switch, and the
            ' typed size is flagged to concatenate to the preceding text, in the same way as the
            ' countdown entry of the chkntfs list.
            tmpItem.TextboxOnlySwitch = ":"
            tmpItem.InputControlType = InputControlTypeEnum.TextBox
            tmpItem.ConcatenateTextValueToPrevText = True
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = j

            ReDim Preserve .Item(i)
            .Item(i) = tmpItem
            '---------------------------------------------------------------

            tmpItem = InitializeMyCommandItem()

            'ItemIndex
            i += 1
            j += 1
            tmpItem.Index = i

            tmpItem.DisplayName = "Dismount"
            tmpItem.Switch = "/X"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = j

            ReDim Preserve .Item(i)
            .Item(i) = tmpItem
            '---------------------------------------------------------------

            tmpItem = InitializeMyCommandItem()

            'ItemIndex
            i += 1
            j += 1
            tmpItem.Index = i

            tmpItem.DisplayName = "Less vigorous index check (NTFS)"
            tmpItem.Switch = "/I"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = j

            ReDim Preserve .Item(i)
            .Item(i) = tmpItem
            '---------------------------------------------------------------

            tmpItem = InitializeMyCommandItem()

            'ItemIndex
            i += 1
            j += 1
            tmpItem.Index = i

            tmpItem.DisplayName = "Skip folder structure cycle check (NTFS)"
            tmpItem.Switch = "/C"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = j

            ReDim Preserve .Item(i)
            .Item(i) = tmpItem
            '---------------------------------------------------------------

            tmpItem = InitializeMyCommandItem()

            'ItemIndex
            i += 1
            j += 1
            tmpItem.Index = i

            tmpItem.DisplayName = "Re-evaluate bad clusters (NTFS)"
            tmpItem.Switch = "/B"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = j

            ReDim Preserve .Item(i)
            .Item(i) = tmpItem
            '---------------------------------------------------------------

            tmpItem = InitializeMyCommandItem()

            'ItemIndex
            i += 1
            j += 1
            tmpItem.Index = i

            tmpItem.DisplayName = "Run an online scan (NTFS)"
            ' /scan is referenced by name in the dependency policies of the two entries that
            ' follow. Renaming this switch means updating those strings too.
            tmpItem.Switch = "/scan"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = j

            ReDim Preserve .Item(i)
            .Item(i) = tmpItem
            '---------------------------------------------------------------

            tmpItem = InitializeMyCommandItem()

            'ItemIndex
            i += 1
            j += 1
            tmpItem.Index = i

            tmpItem.DisplayName = "Bypass all online repair"
            tmpItem.Switch = "/forceofflinefix"
            ' /forceofflinefix and /perf carry the identical policy string naming /scan, so both
            ' entries are tied to that switch in the same way.
            tmpItem.DependencyPolicies = "/scan^1~2"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = j

            ReDim Preserve .Item(i)
            .Item(i) = tmpItem
            '---------------------------------------------------------------

            tmpItem = InitializeMyCommandItem()

            'ItemIndex
            i += 1
            j += 1
            tmpItem.Index = i

            tmpItem.DisplayName = "Expedited scan"
            tmpItem.Switch = "/perf"
            ' This policy copies the one above exactly. If the /scan relation changes, both copies
            ' must change together.
            tmpItem.DependencyPolicies = "/scan^1~2"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = j

            ReDim Preserve .Item(i)
            .Item(i) = tmpItem
            '---------------------------------------------------------------

            tmpItem = InitializeMyCommandItem()

            'ItemIndex
            i += 1
            j += 1
            tmpItem.Index = i

            tmpItem.DisplayName = "Run spot fixing (NTFS)"
            tmpItem.Switch = "/spotfix"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = j

            ReDim Preserve .Item(i)
            .Item(i) = tmpItem
            '---------------------------------------------------------------

            tmpItem = InitializeMyCommandItem()

            'ItemIndex
            i += 1
            j += 1
            tmpItem.Index = i

            tmpItem.DisplayName = "Garbage collect un-needed security descriptor data (NTFS)"
            ' The later entries keep the same pattern. They are plain check boxes in group 1
            ' colour, and each takes the next index and position.
            tmpItem.Switch = "/sdcleanup"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = j

            ReDim Preserve .Item(i)
            .Item(i) = tmpItem
            '---------------------------------------------------------------

            tmpItem = InitializeMyCommandItem()

            'ItemIndex
            i += 1
            j += 1
            tmpItem.Index = i

            tmpItem.DisplayName = "Run an offline scan and fix"
            ' This is the last switch entry before help, so with a seed of 10 it gets index 14 and
            ' SyntaxPosition 25.
            tmpItem.Switch = "/offlinescanandfix"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = j

            ReDim Preserve .Item(i)
            .Item(i) = tmpItem

            '---------------------------------------------------------------

            tmpItemHelp = New MyCommandItem

            'ItemIndex
            i += 1
            j += 1
            ' Help is built with New rather than InitializeMyCommandItem, so any field not set
            ' here keeps the type's defaults. It still takes the next index and position from the
            ' counters.
            tmpItemHelp.Index = i

            tmpItemHelp.DisplayName = "Help"
            tmpItemHelp.Switch = "/?"
            ' The help entry is flagged as the help item, runs on double-click and uses the help
            ' background colour. It has no input control type.
            tmpItemHelp.ExecuteOnDBLClick = True
            tmpItemHelp.PermanentBgColor = globalHelpItemBackgroundColoR_
            tmpItemHelp.IsHelpItem = True
            tmpItemHelp.SyntaxPosition = j

            ReDim Preserve .Item(i)
            .Item(i) = tmpItemHelp

            ' Count is derived from the final index after the last ReDim. The sixteen entries end
            ' with i = 15, which gives Count = 16. A block placed after this line would leave
            ' Count one short.
            .Count = i + 1
        End With

        ' The function returns the filled collection through its own name instead of a Return
        ' statement.
        InitializeChkdskData = returnItem
    End Function
#End Region

End Module
