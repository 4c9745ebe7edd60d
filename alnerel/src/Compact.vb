''' <summary>
''' Builds the leaf collection for the compression command. It holds a Compress/Uncompress combo, a
''' directory field that pairs a checkbox with text, four checkbox switches, a pattern text box and
''' Help. It uses the same append pattern as the other leaf builders: the next index and syntax
''' position are assigned, oRet.Item grows by one slot, and then the item is stored. The combo, the
''' directory field and the pattern field use group 1 coloring, and the plain switches use group 2.
''' </summary>
Module Compact
    Function InitializeCompactData() As MyCommandItemCollection
        Dim oRet As New MyCommandItemCollection()
        oRet.ExtractDataOfSelectedItemOnly = False
        oRet.IsEndOfBranch = True
        oRet.CurrentlySelectedItemIndex = -1

        Dim iTmpItem As New MyCommandItem()
        ' The first item is index 0 at position 2. Help ends at index 7, position 9.
        Dim iTmpIndex As Integer = -1, iTmpSyntaxPos As Integer = 1

        iTmpItem = InitializeMyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        iTmpItem.Index = iTmpIndex
        iTmpItem.DisplayName = "Compress/Un-compress"
        iTmpItem.InputControlType = InputControlTypeEnum.ComboBox
        ' There are two slots, 0 and 1, with Count set to 2. The chosen entry contributes /c or
        ' /u.
        ReDim iTmpItem.ComboBoxItems.Item(1)
        iTmpItem.ComboBoxItems.Count = 2
        iTmpItem.ComboBoxItems.Item(0).DisplayName = "Compress"
        iTmpItem.ComboBoxItems.Item(0).Switch = "/c"
        iTmpItem.ComboBoxItems.Item(1).DisplayName = "Uncompress"
        iTmpItem.ComboBoxItems.Item(1).Switch = "/u"
        iTmpItem.ForceTextValueColorToSwitchColor = True
        iTmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem

        iTmpItem = InitializeMyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        iTmpItem.Index = iTmpIndex
        iTmpItem.DisplayName = "Apply To Directory And All Sub-directories"
        iTmpItem.Switch = "/s"
        ' TextAndCheckBox pairs the /s checkbox with a folder text box. ":" is stored as
        ' TextboxOnlySwitch, the text value is flagged to concatenate onto the preceding text, and
        ' AutoQuote is set for the folder path.
        iTmpItem.TextboxOnlySwitch = ":"
        iTmpItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        iTmpItem.InputControlType = InputControlTypeEnum.TextAndCheckBox
        iTmpItem.AutoQuote = True
        iTmpItem.ConcatenateTextValueToPrevText = True
        iTmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem

        iTmpItem = InitializeMyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        iTmpItem.Index = iTmpIndex
        iTmpItem.DisplayName = "Display Hidden And System Files"
        iTmpItem.Switch = "/a"
        iTmpItem.InputControlType = InputControlTypeEnum.CheckBox
        iTmpItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem

        iTmpItem = InitializeMyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        iTmpItem.Index = iTmpIndex
        iTmpItem.DisplayName = "Ignore Errors"
        iTmpItem.Switch = "/i"
        iTmpItem.InputControlType = InputControlTypeEnum.CheckBox
        iTmpItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem

        iTmpItem = InitializeMyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        iTmpItem.Index = iTmpIndex
        iTmpItem.DisplayName = "Force Compression On All Specified Files"
        iTmpItem.Switch = "/f"
        ' The dependency string begins with "/c", the Compress entry's switch inside the first
        ' item's combo. This ties the entry to that choice rather than to another checkbox.
        iTmpItem.DependencyPolicies = "/c^14~24"
        iTmpItem.InputControlType = InputControlTypeEnum.CheckBox
        iTmpItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem

        iTmpItem = InitializeMyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        iTmpItem.Index = iTmpIndex
        iTmpItem.DisplayName = "Quiet Mode (Report Essential Info Only)"
        iTmpItem.Switch = "/q"
        iTmpItem.InputControlType = InputControlTypeEnum.CheckBox
        iTmpItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem

        iTmpItem = InitializeMyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        iTmpItem.Index = iTmpIndex
        iTmpItem.DisplayName = "Pattern/File(s)/Directory"
        ' The target field uses file-or-folder browsing and AutoQuote, like the path in Attrib.
        iTmpItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen_Folder
        iTmpItem.InputControlType = InputControlTypeEnum.TextBox
        iTmpItem.AutoQuote = True
        iTmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem

        ' As in Attrib, Help is built with New MyCommandItem() without InitializeMyCommandItem and
        ' has no InputControlType set.
        Dim temMyCommandItem As New MyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        temMyCommandItem.Index = iTmpIndex
        temMyCommandItem.DisplayName = "Help"
        temMyCommandItem.Switch = "/?"
        temMyCommandItem.ExecuteOnDBLClick = True
        temMyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        temMyCommandItem.IsHelpItem = True
        temMyCommandItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = temMyCommandItem

        ' Eight appends leave iTmpIndex at 7, so Count is 8.
        oRet.Count = iTmpIndex + 1

        Return oRet
    End Function
End Module
