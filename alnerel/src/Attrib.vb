''' <summary>
''' Builds the leaf collection for the attribute command. It holds four Set/Clear combo boxes for
''' the archive, hidden, read-only and system attributes, a path text box, three checkbox switches
''' and a Help item. Each entry except Help starts from InitializeMyCommandItem, takes the next
''' index and syntax position, and is stored after oRet.Item grows by one slot through ReDim
''' Preserve. The combos and the path use group 1 coloring and the checkbox switches use group 2.
''' Index and SyntaxPosition advance together, so inserting an entry shifts every later position by
''' one.
''' </summary>
Module Attrib
    Function InitializeAttribData() As MyCommandItemCollection
        Dim oRet As New MyCommandItemCollection()
        oRet.ExtractDataOfSelectedItemOnly = False
        oRet.IsEndOfBranch = True
        oRet.CurrentlySelectedItemIndex = -1

        Dim iTmpItem As New MyCommandItem()
        ' Both counters start one below their first value and are pre-incremented. The first item
        ' is therefore index 0 at syntax position 2, and after nine appends Help is index 8 at
        ' position 10.
        Dim iTmpIndex As Integer = -1, iTmpSyntaxPos As Integer = 1

        iTmpItem = InitializeMyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        iTmpItem.Index = iTmpIndex
        iTmpItem.DisplayName = "Archive Attribute"
        iTmpItem.InputControlType = InputControlTypeEnum.ComboBox
        ' ReDim with upper bound 1 makes two slots, 0 and 1, and Count is set to 2 to match. The
        ' Switch of the chosen entry, +A or -A, is what separates Set from Clear.
        ReDim iTmpItem.ComboBoxItems.Item(1)
        iTmpItem.ComboBoxItems.Count = 2
        iTmpItem.ComboBoxItems.Item(0).DisplayName = "Set"
        iTmpItem.ComboBoxItems.Item(0).Switch = "+A"
        iTmpItem.ComboBoxItems.Item(1).DisplayName = "Clear"
        iTmpItem.ComboBoxItems.Item(1).Switch = "-A"
        ' All four attribute combos here set ForceTextValueColorToSwitchColor, as does the combo
        ' in Compact.
        iTmpItem.ForceTextValueColorToSwitchColor = True
        iTmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem


        iTmpItem = InitializeMyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        iTmpItem.Index = iTmpIndex
        iTmpItem.DisplayName = "Hidden Attribute"
        iTmpItem.InputControlType = InputControlTypeEnum.ComboBox
        ReDim iTmpItem.ComboBoxItems.Item(1)
        iTmpItem.ComboBoxItems.Count = 2
        iTmpItem.ComboBoxItems.Item(0).DisplayName = "Set"
        iTmpItem.ComboBoxItems.Item(0).Switch = "+H"
        iTmpItem.ComboBoxItems.Item(1).DisplayName = "Clear"
        iTmpItem.ComboBoxItems.Item(1).Switch = "-H"
        iTmpItem.ForceTextValueColorToSwitchColor = True
        iTmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem


        iTmpItem = InitializeMyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        iTmpItem.Index = iTmpIndex
        iTmpItem.DisplayName = "Read Only Attribute"
        iTmpItem.InputControlType = InputControlTypeEnum.ComboBox
        ReDim iTmpItem.ComboBoxItems.Item(1)
        iTmpItem.ComboBoxItems.Count = 2
        iTmpItem.ComboBoxItems.Item(0).DisplayName = "Set"
        iTmpItem.ComboBoxItems.Item(0).Switch = "+R"
        iTmpItem.ComboBoxItems.Item(1).DisplayName = "Clear"
        iTmpItem.ComboBoxItems.Item(1).Switch = "-R"
        iTmpItem.ForceTextValueColorToSwitchColor = True
        iTmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem

        iTmpItem = InitializeMyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        iTmpItem.Index = iTmpIndex
        iTmpItem.DisplayName = "System Attribute"
        iTmpItem.InputControlType = InputControlTypeEnum.ComboBox
        ReDim iTmpItem.ComboBoxItems.Item(1)
        iTmpItem.ComboBoxItems.Count = 2
        iTmpItem.ComboBoxItems.Item(0).DisplayName = "Set"
        iTmpItem.ComboBoxItems.Item(0).Switch = "+S"
        iTmpItem.ComboBoxItems.Item(1).DisplayName = "Clear"
        iTmpItem.ComboBoxItems.Item(1).Switch = "-S"
        iTmpItem.ForceTextValueColorToSwitchColor = True
        iTmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem

        iTmpItem = InitializeMyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        iTmpItem.Index = iTmpIndex
        iTmpItem.DisplayName = "Drive:/Path/File name"
        ' Browsing allows either a file or a folder. AutoQuote is set on this path field only; the
        ' combos and checkboxes leave it at its initialized value.
        iTmpItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen_Folder
        iTmpItem.InputControlType = InputControlTypeEnum.TextBox
        iTmpItem.AutoQuote = True
        iTmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem

        iTmpItem = InitializeMyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        iTmpItem.Index = iTmpIndex
        iTmpItem.DisplayName = "Process Matching Files In Current Folder And All Sub-folders"
        iTmpItem.Switch = "/s"
        iTmpItem.InputControlType = InputControlTypeEnum.CheckBox
        iTmpItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem

        iTmpItem = InitializeMyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        iTmpItem.Index = iTmpIndex
        iTmpItem.DisplayName = "Processes Folders As Well"
        iTmpItem.Switch = "/d"
        ' The dependency string begins with "/s", the switch of the sub-folders item just above,
        ' which ties this /d entry to that option.
        iTmpItem.DependencyPolicies = "/s^14~24"
        iTmpItem.InputControlType = InputControlTypeEnum.CheckBox
        iTmpItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem

        iTmpItem = InitializeMyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        iTmpItem.Index = iTmpIndex
        iTmpItem.DisplayName = "Work On Attributes Of Symbolic Link"
        iTmpItem.Switch = "/l"
        iTmpItem.InputControlType = InputControlTypeEnum.CheckBox
        iTmpItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem

        ' Help is built with New MyCommandItem() rather than InitializeMyCommandItem, and no
        ' InputControlType is set. It is marked IsHelpItem, runs on double click and uses the help
        ' background color.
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

        ' iTmpIndex ends at 8 after nine appends, giving a Count of 9.
        oRet.Count = iTmpIndex + 1

        Return oRet
    End Function
End Module
