''' <summary>
''' Builds the leaf option list for a DiskRAID automagic command: an operation combo box offering
''' set, clear or apply, a checkbox with the switch "all", and a combo box of flag codes carrying
''' the "flag=" switch. Each of the three items comes from InitializeMyCommandItem and gets the next
''' zero-based index and syntax position. Each item is appended by growing the item array by one.
''' The only shared state is globalNextSyntaxPosition_, which the function raises once on entry to
''' form its base position.
''' </summary>
Module DiskRAID_Automagic
    Public Function InitializeDiskRAIDAutomagicData() As MyCommandItemCollection
        Dim myCmdCol As New MyCommandItemCollection
        Dim myCmdItem As New MyCommandItem
        With myCmdCol
            .extractDataOfSelectedItemOnly = False
            .isEndOfBranch = True
            .currentlySelectedItemIndex = -1
            ' count holds the index of the last stored item, so starting at -1 makes the first
            ' increment yield index 0.
            Dim count As Integer = -1
            ' The global counter is raised once per collection, not once per item. Entering with
            ' 10 leaves it at 11, while the three items take positions 12, 13 and 14 from the
            ' local copy.
            globalNextSyntaxPosition_ += 1
            Dim itemSyntaxPosition As Integer = globalNextSyntaxPosition_
            myCmdItem = InitializeMyCommandItem()
            count += 1
            itemSyntaxPosition += 1
            myCmdItem.index = count
            myCmdItem.displayName = "operation"
            ' Unlike the two later items, the operation item is given no switch.
            myCmdItem.forceTextValueColorToSwitchColor = True
            myCmdItem.inputControlType = Declarations.InputControlTypeEnum.ComboBox

            ' IncrementComboIndex(True, True) is called before each combo list is filled. Each
            ' entry's last argument is the value IncrementComboIndex(False, False) returns at that
            ' call, so entries receive those values in the order the calls appear.
            IncrementComboIndex(True, True)

            ' Each entry pairs a readable label with the short token set, clear or apply.
            SetComboBoxData(myCmdItem.comboBoxItems, "Set the specified flags to the specified values", "set", IncrementComboIndex(False, False))
            SetComboBoxData(myCmdItem.comboBoxItems, "Clear the specified flags", "clear", IncrementComboIndex(False, False))
            SetComboBoxData(myCmdItem.comboBoxItems, "Apply the current flags to the selected Logical Unit Number (LUN)", "apply", IncrementComboIndex(False, False))
            myCmdItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCmdItem.syntaxPosition = itemSyntaxPosition
            ' ReDim Preserve grows the array to count + 1 elements and keeps earlier items.
            ' Without it, the assignment to .item(count) would fall outside the array.
            ReDim Preserve .item(count) 'check for uninitialized values
            .item(count) = myCmdItem
            myCmdItem = InitializeMyCommandItem()
            count += 1
            itemSyntaxPosition += 1
            myCmdItem.index = count
            myCmdItem.displayName = "clear all automagic flags"
            myCmdItem.switch = "all"
            myCmdItem.inputControlType = Declarations.InputControlTypeEnum.CheckBox
            myCmdItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCmdItem.syntaxPosition = itemSyntaxPosition
            ReDim Preserve .item(count) 'check for uninitialized values
            .item(count) = myCmdItem
            myCmdItem = InitializeMyCommandItem()
            count += 1
            itemSyntaxPosition += 1
            myCmdItem.index = count
            myCmdItem.displayName = "flag(s)"
            myCmdItem.switch = "flag="
            myCmdItem.inputControlType = Declarations.InputControlTypeEnum.ComboBox

            ' The flag list gets its own IncrementComboIndex(True, True) call, placed before its
            ' first SetComboBoxData call just as for the operation list.
            IncrementComboIndex(True, True)

            ' The seventeen entries each pair a label with a three-letter code. Reordering these
            ' calls changes the value each entry receives from IncrementComboIndex.
            SetComboBoxData(myCmdItem.comboBoxItems, " Fast Crash Recovery Required", "FCR", IncrementComboIndex(False, False))
            SetComboBoxData(myCmdItem.comboBoxItems, "Fault Tolerant", "ftl", IncrementComboIndex(False, False))
            SetComboBoxData(myCmdItem.comboBoxItems, "Mostly Reads", "msr", IncrementComboIndex(False, False))
            SetComboBoxData(myCmdItem.comboBoxItems, "Maximum Drives", "mxd", IncrementComboIndex(False, False))
            SetComboBoxData(myCmdItem.comboBoxItems, "Maximum Size Expected", "mxs", IncrementComboIndex(False, False))
            SetComboBoxData(myCmdItem.comboBoxItems, "Optimal Read Alignment", "ora", IncrementComboIndex(False, False))
            SetComboBoxData(myCmdItem.comboBoxItems, "Optimal Read Size", "ors", IncrementComboIndex(False, False))
            SetComboBoxData(myCmdItem.comboBoxItems, " Optimize For Sequential Reads", "osr", IncrementComboIndex(False, False))
            SetComboBoxData(myCmdItem.comboBoxItems, "Optimize For Sequential Writes", "osw", IncrementComboIndex(False, False))
            SetComboBoxData(myCmdItem.comboBoxItems, "Optimal Write Alignment", "owa", IncrementComboIndex(False, False))
            SetComboBoxData(myCmdItem.comboBoxItems, "Optimal Write Size", "ows", IncrementComboIndex(False, False))
            SetComboBoxData(myCmdItem.comboBoxItems, "Rebuild Priority ", "rbp", IncrementComboIndex(False, False))
            SetComboBoxData(myCmdItem.comboBoxItems, "Read Back Verify Enabled", "rbv", IncrementComboIndex(False, False))
            SetComboBoxData(myCmdItem.comboBoxItems, "Remap Enabled ", "rmp", IncrementComboIndex(False, False))
            SetComboBoxData(myCmdItem.comboBoxItems, "Stripe Size ", "sts", IncrementComboIndex(False, False))
            SetComboBoxData(myCmdItem.comboBoxItems, "Write-Through Caching Enabled", "wtc", IncrementComboIndex(False, False))
            SetComboBoxData(myCmdItem.comboBoxItems, "Removable", "ynk", IncrementComboIndex(False, False))

            myCmdItem.concatenateTextValueToPrevText = True
            myCmdItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCmdItem.syntaxPosition = itemSyntaxPosition
            ReDim Preserve .item(count) 'check for uninitialized values
            .item(count) = myCmdItem
            ' count is the last zero-based index, so .count = count + 1 records three items.
            .count = count + 1
        End With
        Return myCmdCol
    End Function
End Module
