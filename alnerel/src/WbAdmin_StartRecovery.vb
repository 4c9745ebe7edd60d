''' <summary>
''' Builds and returns the option list for the wbadmin start recovery form: twelve options followed
''' by Help. The required version, items and item-type options come first. The item-type combo
''' supplies lowercase values that -recursive, -overwrite:, -notrestoreacl, -skipbadclustercheck and
''' -norollforward name in their DependencyPolicies, while -machine: depends on -backuptarget:. Each
''' entry takes the next Index and SyntaxPosition in a slot opened by ReDim Preserve, and Count is
''' written last. The shared globalNextSyntaxPosition_ is bumped once per call, so positions depend
''' on which lists were built earlier.
''' </summary>
Module WbAdmin_StartRecovery
    Public Function InitializeWbAdminStartRecoveryData() As MyCommandItemCollection

        ' Same layout as the start-backup list: the function name is the return variable, filled
        ' in place and returned at End Function.
        InitializeWbAdminStartRecoveryData.ExtractDataOfSelectedItemOnly = False
        ' IsEndOfBranch True and a selection of -1, below the first index 0, are the same settings
        ' the other wbadmin lists use.
        InitializeWbAdminStartRecoveryData.IsEndOfBranch = True
        InitializeWbAdminStartRecoveryData.CurrentlySelectedItemIndex = -1

        Dim aMyCommandItem As New MyCommandItem
        ' intIndex goes from -1 up to 12: -version: gets 0, -itemtype: gets 2, -overwrite: gets 7
        ' and Help gets 12, and each equals its array slot.
        Dim intIndex As Integer = -1
        Dim intSPs As Integer
        ' The shared counter moves by one per call. With 10 on entry, the twelve options and Help
        ' take positions 12 through 24, with Help last.
        globalNextSyntaxPosition_ += 1
        intSPs = globalNextSyntaxPosition_

        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        ' The version is typed as free text into a TextBox; the date pattern appears only in
        ' DisplayName, and AutoQuote is on as for the other text options.
        aMyCommandItem.DisplayName = "backup Version to recover (mm/dd/yyyy-hh:mm)"
        aMyCommandItem.Switch = "-version:"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' The first three options are the only ones marked required in this list.
        aMyCommandItem.IsRequired = True
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ' The first ReDim Preserve creates the array with one slot, 0; each later one adds a slot
        ' and keeps the items stored so far.
        ReDim Preserve InitializeWbAdminStartRecoveryData.Item(intIndex)
        InitializeWbAdminStartRecoveryData.Item(intIndex) = aMyCommandItem

        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        ' Like -version:, -items: is a required, auto-quoted text box, and it sets no
        ' BrowseDialogType.
        aMyCommandItem.DisplayName = "items to recover (Volumes/Apps/Files/Folders)"
        aMyCommandItem.Switch = "-items:"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.IsRequired = True
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminStartRecoveryData.Item(intIndex)
        InitializeWbAdminStartRecoveryData.Item(intIndex) = aMyCommandItem

        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        aMyCommandItem.DisplayName = "type of items to recover "
        aMyCommandItem.Switch = "-itemtype:"
        ' The value comes from the ComboBoxItems filled below, not from free text.
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' -itemtype: sets no AutoQuote, unlike the free-text options around it, and it is the
        ' third required option, at Index 2.
        aMyCommandItem.IsRequired = True
        ' IncrementComboIndex(True, True) comes before each list of entries. The entries then take
        ' their index from IncrementComboIndex(False, False) in the order written, so reordering
        ' the calls reorders the indices.
        Call IncrementComboIndex(True, True)
        ' The lowercase third argument ("volume", "app", "file") is the text that later dependency
        ' strings put after "-itemtype:"; keep them identical.
        Call SetComboBoxData(aMyCommandItem.ComboBoxItems, "Volume", "volume", IncrementComboIndex(False, False))
        ' App and File take the combo indices after Volume. Reordering these calls renumbers them,
        ' but the dependency strings further down refer to the value text, not to the index.
        Call SetComboBoxData(aMyCommandItem.ComboBoxItems, "App", "app", IncrementComboIndex(False, False))
        Call SetComboBoxData(aMyCommandItem.ComboBoxItems, "File", "file", IncrementComboIndex(False, False))
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminStartRecoveryData.Item(intIndex)
        InitializeWbAdminStartRecoveryData.Item(intIndex) = aMyCommandItem

        ' -backuptarget: sets no IsRequired and starts from a new item, so it does not keep the
        ' True that -itemtype: set on the previous one; with 10 on entry its SyntaxPosition is 15.
        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        aMyCommandItem.DisplayName = "storage location containing backup  (volume /NetworkShare)"
        aMyCommandItem.Switch = "-backuptarget:"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminStartRecoveryData.Item(intIndex)
        InitializeWbAdminStartRecoveryData.Item(intIndex) = aMyCommandItem

        ' -machine: sits at Index 4, right after the -backuptarget: option it names in its
        ' DependencyPolicies.
        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        aMyCommandItem.DisplayName = "Name of Machine to recover "
        aMyCommandItem.Switch = "-machine:"
        ' Linked to the -backuptarget: option by the text before "^", which must match that
        ' option's Switch exactly.
        aMyCommandItem.DependencyPolicies = "-backuptarget:^14~24"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminStartRecoveryData.Item(intIndex)
        InitializeWbAdminStartRecoveryData.Item(intIndex) = aMyCommandItem

        ' -recoverytarget: has no DependencyPolicies, so unlike -machine: it is not tied to
        ' -backuptarget:, though it uses the same Folder browse dialog and quoting.
        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        aMyCommandItem.DisplayName = "directory to restore to(volume /path)"
        aMyCommandItem.Switch = "-recoverytarget:"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminStartRecoveryData.Item(intIndex)
        InitializeWbAdminStartRecoveryData.Item(intIndex) = aMyCommandItem

        ' From here each option except -quiet is tied to one -itemtype: value. -recursive, at
        ' Index 6, is a CheckBox and so sets neither AutoQuote nor ConcatenateTextValueToPrevText.
        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        aMyCommandItem.DisplayName = "recursively Recover files in folders"
        aMyCommandItem.Switch = "-recursive"
        ' Linked to the itemtype choice "file". -overwrite: and -notrestoreacl carry the same
        ' link, -skipbadclustercheck links to "volume" and -norollforward to "app".
        aMyCommandItem.DependencyPolicies = "-itemtype:file^14~24"
        aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminStartRecoveryData.Item(intIndex)
        InitializeWbAdminStartRecoveryData.Item(intIndex) = aMyCommandItem

        ' -overwrite: is a TextAndComboBox tied to "file", with SyntaxPosition 19 when the counter
        ' is 10 on entry; unlike -itemtype:, it is not marked required.
        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        aMyCommandItem.DisplayName = "action to take for pre-existing files in destination"
        aMyCommandItem.Switch = "-overwrite:"
        aMyCommandItem.DependencyPolicies = "-itemtype:file^14~24"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' This option's own IncrementComboIndex(True, True) call comes before its three entries,
        ' just as one did for the -itemtype: entries.
        Call IncrementComboIndex(True, True)
        ' The third argument is the wbadmin keyword (Skip, CreateCopy, Overwrite), and the second
        ' is descriptive text. The keyword follows the colon, as in -overwrite:CreateCopy.
        Call SetComboBoxData(aMyCommandItem.ComboBoxItems, "skip the existing file and continue with recovery of the next file. ", "Skip", IncrementComboIndex(False, False))
        Call SetComboBoxData(aMyCommandItem.ComboBoxItems, "create a copy of the existing file so that the existing file is not modified. ", "CreateCopy", IncrementComboIndex(False, False))
        Call SetComboBoxData(aMyCommandItem.ComboBoxItems, "overwrite the existing file with the file from the backup", "Overwrite", IncrementComboIndex(False, False))
        ' As with -itemtype:, AutoQuote is left unset for this combo option.
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminStartRecoveryData.Item(intIndex)
        InitializeWbAdminStartRecoveryData.Item(intIndex) = aMyCommandItem

        ' -notrestoreacl, at Index 8, is the third option tied to "file"; changing the value
        ' "file" in the -itemtype: combo means changing all three dependency strings.
        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        aMyCommandItem.DisplayName = "do not restore Acess Control Lists"
        aMyCommandItem.Switch = "-notrestoreacl"
        aMyCommandItem.DependencyPolicies = "-itemtype:file^14~24"
        aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminStartRecoveryData.Item(intIndex)
        InitializeWbAdminStartRecoveryData.Item(intIndex) = aMyCommandItem

        ' The part after -itemtype: here must equal the combo value "volume" in lowercase, not its
        ' display text "Volume".
        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        aMyCommandItem.DisplayName = "skipBadClusterCheck"
        aMyCommandItem.Switch = "-skipbadclustercheck"
        aMyCommandItem.DependencyPolicies = "-itemtype:volume^14~24"
        aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminStartRecoveryData.Item(intIndex)
        InitializeWbAdminStartRecoveryData.Item(intIndex) = aMyCommandItem

        ' Likewise, "app" must match the third argument of the App entry, not the text "App"; this
        ' option takes Index 10.
        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        aMyCommandItem.DisplayName = "Allow previous point- in- time recovery of applications "
        aMyCommandItem.Switch = "-norollforward"
        aMyCommandItem.DependencyPolicies = "-itemtype:app^14~24"
        aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminStartRecoveryData.Item(intIndex)
        InitializeWbAdminStartRecoveryData.Item(intIndex) = aMyCommandItem

        ' -quiet has no DependencyPolicies, so it is the only option after -recoverytarget: that
        ' is not tied to another option.
        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        aMyCommandItem.DisplayName = "run command without prompts"
        aMyCommandItem.Switch = "-quiet"
        aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminStartRecoveryData.Item(intIndex)
        InitializeWbAdminStartRecoveryData.Item(intIndex) = aMyCommandItem


        ' Help uses New, not InitializeMyCommandItem(), and stays the final entry.
        Dim aMyHelpItemCommandItem As New MyCommandItem
        ' Help gets Index 12 and, with 10 on entry, SyntaxPosition 24, one past -quiet.
        intIndex += 1
        intSPs += 1
        aMyHelpItemCommandItem.Index = intIndex
        aMyHelpItemCommandItem.DisplayName = "Help"
        aMyHelpItemCommandItem.Switch = "-?"
        aMyHelpItemCommandItem.ExecuteOnDBLClick = True
        aMyHelpItemCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        aMyHelpItemCommandItem.IsHelpItem = True
        aMyHelpItemCommandItem.SyntaxPosition = intSPs
        ' This last ReDim Preserve brings the array to thirteen slots, 0 through 12.
        ReDim Preserve InitializeWbAdminStartRecoveryData.Item(intIndex)
        InitializeWbAdminStartRecoveryData.Item(intIndex) = aMyHelpItemCommandItem

        ' Zero-based indices 0 to 12 give 13 entries, so Count is 13.
        InitializeWbAdminStartRecoveryData.Count = intIndex + 1
    End Function
End Module
