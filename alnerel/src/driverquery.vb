' Builds the option list for the driver query command: remote system, user and password in the
' first colour group, then output format, column-header suppression, signed-driver and verbose
' display in the second, followed by a help entry. Dependency strings tie the user option to the
' remote system switch, password to user, and the no-header option to two of the three output
' formats. The signed-driver and verbose checkboxes each name the other in their exclusive lists.
' Each item's syntax position follows its order of addition, and the collection is marked as an
' end of branch with all items' data extracted.
Imports alnerel.Declarations
Imports alnerel.Functions

Module DriverQuery

    Public Function InitializeDriverQueryData() As MyCommandItemCollection

        Dim mystruct As New MyCommandItemCollection
        Dim currentItem As New MyCommandItem
        Dim pos As Integer = -1
        ' Incremented before each item, so the eight items take positions 2 through 9, with help
        ' last at 9.
        Dim syntaxPosition As Integer = 1

        mystruct.ExtractDataOfSelectedItemOnly = False
        mystruct.IsEndOfBranch = True
        mystruct.CurrentlySelectedItemIndex = -1

        '---------------------------------------------------------------------------------------------------

        currentItem = InitializeMyCommandItem()
        pos += 1
        syntaxPosition += 1
        currentItem.Index = pos
        currentItem.DisplayName = "Remote System"
        currentItem.Switch = "/s"
        currentItem.InputControlType = InputControlTypeEnum.TextBox
        currentItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currentItem.SyntaxPosition = syntaxPosition

        ReDim Preserve mystruct.Item(pos)
        mystruct.Item(pos) = currentItem

        '.........................................................

        currentItem = InitializeMyCommandItem()
        pos += 1
        syntaxPosition += 1
        currentItem.Index = pos
        currentItem.DisplayName = "[Domain\]User"
        currentItem.Switch = "/u"
        ' The dependency string names the /s switch, tying this option to the remote system item;
        ' the text after the switch is passed on as written.
        currentItem.DependencyPolicies = "/s^14~24"
        currentItem.InputControlType = InputControlTypeEnum.TextBox
        currentItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currentItem.SyntaxPosition = syntaxPosition

        ReDim Preserve mystruct.Item(pos)
        mystruct.Item(pos) = currentItem

        '.........................................................

        currentItem = InitializeMyCommandItem()
        pos += 1
        syntaxPosition += 1
        currentItem.Index = pos
        currentItem.DisplayName = "Password"
        currentItem.Switch = "/p"
        currentItem.InputControlType = InputControlTypeEnum.TextBox
        ' Password depends on /u in the same way, giving the chain /s, then /u, then /p.
        currentItem.DependencyPolicies = "/u^14~24"
        currentItem.IsPassword = True
        currentItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currentItem.SyntaxPosition = syntaxPosition

        ReDim Preserve mystruct.Item(pos)
        mystruct.Item(pos) = currentItem

        '---------------------------------------------------------------------------------------------------

        currentItem = InitializeMyCommandItem()
        pos += 1
        syntaxPosition += 1
        currentItem.Index = pos
        currentItem.DisplayName = "Output Format"
        currentItem.Switch = "/fo"
        currentItem.InputControlType = InputControlTypeEnum.ComboBox

        ' Count must agree with the array size: ReDim to upper bound 2 creates slots 0, 1 and 2,
        ' which is three items.
        currentItem.ComboBoxItems.Count = 3
        ' Plain ReDim without Preserve is used because the combo box list is filled from empty
        ' here.
        ReDim currentItem.ComboBoxItems.Item(2)

        currentItem.ComboBoxItems.Item(0).DisplayName = "Table"
        currentItem.ComboBoxItems.Item(0).Switch = "table"
        currentItem.ComboBoxItems.Item(1).DisplayName = "List"
        currentItem.ComboBoxItems.Item(1).Switch = "list"
        currentItem.ComboBoxItems.Item(2).DisplayName = "CSV"
        currentItem.ComboBoxItems.Item(2).Switch = "csv"

        ' Output format opens the second colour group, which the remaining options share.
        currentItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        currentItem.SyntaxPosition = syntaxPosition

        ReDim Preserve mystruct.Item(pos)
        mystruct.Item(pos) = currentItem

        '.........................................................

        currentItem = InitializeMyCommandItem()
        pos += 1
        syntaxPosition += 1
        currentItem.Index = pos
        currentItem.DisplayName = "No Column Header"
        currentItem.Switch = "/nh"
        ' Two comma-separated entries, one per format value, so /nh is tied to /fo being table or
        ' csv; list is not named.
        currentItem.DependencyPolicies = "/fo table^14~24,/fo csv^14~24"
        currentItem.InputControlType = InputControlTypeEnum.CheckBox
        currentItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        currentItem.SyntaxPosition = syntaxPosition

        ReDim Preserve mystruct.Item(pos)
        mystruct.Item(pos) = currentItem

        '---------------------------------------------------------------------------------------------------

        currentItem = InitializeMyCommandItem()
        pos += 1
        syntaxPosition += 1
        currentItem.Index = pos
        currentItem.DisplayName = "Display Signed Driver Information"
        currentItem.Switch = "/si"
        ' Lists /v while /v lists /si, so the two refer to each other; changing either switch
        ' means editing both lists.
        currentItem.ExclusiveList = "/v-"
        currentItem.InputControlType = InputControlTypeEnum.CheckBox
        currentItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        currentItem.SyntaxPosition = syntaxPosition

        ReDim Preserve mystruct.Item(pos)
        mystruct.Item(pos) = currentItem

        '.........................................................

        currentItem = InitializeMyCommandItem()
        pos += 1
        syntaxPosition += 1
        currentItem.Index = pos
        currentItem.DisplayName = "Display Verbose Information"
        currentItem.Switch = "/v"
        currentItem.ExclusiveList = "/si-"
        currentItem.InputControlType = InputControlTypeEnum.CheckBox
        currentItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        currentItem.SyntaxPosition = syntaxPosition

        ReDim Preserve mystruct.Item(pos)
        mystruct.Item(pos) = currentItem

        '.........................................................

        Dim helpstruct As New MyCommandItem

        pos += 1
        syntaxPosition += 1
        helpstruct.Index = pos
        helpstruct.DisplayName = "Help"
        helpstruct.Switch = "/?"
        ' Help is the last item and is flagged both as a help item and for double-click execution.
        helpstruct.ExecuteOnDBLClick = True
        helpstruct.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpstruct.IsHelpItem = True
        helpstruct.SyntaxPosition = syntaxPosition

        ReDim Preserve mystruct.Item(pos)
        mystruct.Item(pos) = helpstruct

        ' Eight items were added, so pos ends at 7 and Count is 8.
        mystruct.Count = pos + 1
        InitializeDriverQueryData = mystruct

    End Function

End Module
