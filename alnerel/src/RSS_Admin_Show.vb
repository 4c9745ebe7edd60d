''' <summary>
''' Builds the menu data for a read-only query branch as a leaf collection: nine check-box switches,
''' then one Help entry. Each item starts from InitializeMyCommandItem and takes its Index from the
''' counter i and its SyntaxPosition from SyntxPos. It is then appended by growing the Item array
''' one slot at a time. Count is written only after the last append, so it equals the final array
''' length. None of these items takes a typed value, unlike the matching Set list.
''' </summary>
Module RSS_Admin_Show
    ''' <summary>
    ''' Leaf list of read-only queries. Every item uses InputControlType 2 and a switch with no
    ''' trailing ':', unlike the matching Set switches.
    ''' </summary>
    Public Function InitializeRSSAdminShowData() As MyCommandItemCollection
        InitializeRSSAdminShowData.ExtractDataOfSelectedItemOnly = False
        InitializeRSSAdminShowData.IsEndOfBranch = True
        ' -1 lies below every valid index (0 through 9 here), so the collection starts with
        ' nothing selected.
        InitializeRSSAdminShowData.CurrentlySelectedItemIndex = -1
        '~~
        Dim m As New MyCommandItem
        '~~
        Dim i As Integer = -1
        ' Starts at 3 and is raised before each item, so the nine items take 4 through 12 and Help
        ' takes 13.
        Dim SyntxPos As Integer = 3

        '~~~~~~~~~~~~~~~
        ' BEGIN ITEM: 000
        '~~~~~~~~~~~~~~~
        m = InitializeMyCommandItem()
        '~~
        i += 1
        ' SyntxPos and i rise together, so every item here has SyntaxPosition equal to Index + 4;
        ' this first item gets Index 0 and position 4.
        SyntxPos += 1
        '~~
        m.Index = i
        ' The order of these blocks fixes each item's Index and SyntaxPosition, so moving a block
        ' renumbers every item after it.
        m.DisplayName = "Runaway Recall Limit"
        ' Same option as Set's "/recalllimit:", but with no colon because no value is supplied
        ' here.
        m.Switch = "/recalllimit"
        ' A check box, because these query switches carry no value, unlike the Set items built
        ' with TextBox or TextAndComboBox.
        m.InputControlType = InputControlTypeEnum.CheckBox
        '~~
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        '~~
        m.SyntaxPosition = SyntxPos

        ' Preserve keeps the items already stored while the upper bound grows to i; without it,
        ' earlier entries would be discarded. Without the ReDim, the store below would fall
        ' outside the array.
        ReDim Preserve InitializeRSSAdminShowData.Item(i)
        ' m is reassigned from InitializeMyCommandItem at the start of the next block before any
        ' field is filled.
        InitializeRSSAdminShowData.Item(i) = m

        '~~~~~~~~~~~~~~~
        ' END ITEM: 000
        '~~~~~~~~~~~~~~~
        '~~~~~~~~~~~~~~~
        ' BEGIN ITEM: 001
        '~~~~~~~~~~~~~~~
        m = InitializeMyCommandItem()
        '~~
        i += 1
        SyntxPos += 1
        '~~
        m.Index = i
        ' Second item: i = 1, so Index 1 and SyntaxPosition 5.
        m.DisplayName = "Media Copies"
        m.Switch = "/mediacopies"
        m.InputControlType = InputControlTypeEnum.CheckBox
        '~~
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        '~~
        m.SyntaxPosition = SyntxPos

        ReDim Preserve InitializeRSSAdminShowData.Item(i)
        InitializeRSSAdminShowData.Item(i) = m

        '~~~~~~~~~~~~~~~
        ' END ITEM: 001
        '~~~~~~~~~~~~~~~
        '~~~~~~~~~~~~~~~
        ' BEGIN ITEM: 002
        '~~~~~~~~~~~~~~~
        m = InitializeMyCommandItem()
        '~~
        i += 1
        SyntxPos += 1
        '~~
        m.Index = i
        m.DisplayName = "Schedule"
        ' As with the other switches in this list, no trailing colon, since nothing is appended
        ' after it.
        m.Switch = "/schedule"
        m.InputControlType = InputControlTypeEnum.CheckBox
        '~~
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        '~~
        m.SyntaxPosition = SyntxPos

        ReDim Preserve InitializeRSSAdminShowData.Item(i)
        InitializeRSSAdminShowData.Item(i) = m

        '~~~~~~~~~~~~~~~
        ' END ITEM: 002
        '~~~~~~~~~~~~~~~

        '~~~~~~~~~~~~~~~
        ' BEGIN ITEM: 003
        '~~~~~~~~~~~~~~~
        m = InitializeMyCommandItem()
        '~~
        i += 1
        SyntxPos += 1
        '~~
        m.Index = i
        m.DisplayName = "General Information"
        ' Index 3, position 7.
        m.Switch = "/general"
        m.InputControlType = InputControlTypeEnum.CheckBox
        '~~
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        '~~
        m.SyntaxPosition = SyntxPos

        ReDim Preserve InitializeRSSAdminShowData.Item(i)
        InitializeRSSAdminShowData.Item(i) = m

        '~~~~~~~~~~~~~~~
        ' END ITEM: 003
        '~~~~~~~~~~~~~~~
        '~~~~~~~~~~~~~~~
        ' BEGIN ITEM: 004
        '~~~~~~~~~~~~~~~
        m = InitializeMyCommandItem()
        '~~
        i += 1
        SyntxPos += 1
        '~~
        m.Index = i
        m.DisplayName = "Manageable Volumes"
        ' "/manageables" and "/managed" (next item) are separate switches; each must stay unique
        ' within the list.
        m.Switch = "/manageables"
        m.InputControlType = InputControlTypeEnum.CheckBox
        '~~
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        '~~
        m.SyntaxPosition = SyntxPos

        ReDim Preserve InitializeRSSAdminShowData.Item(i)
        InitializeRSSAdminShowData.Item(i) = m

        '~~~~~~~~~~~~~~~
        ' END ITEM: 004
        '~~~~~~~~~~~~~~~
        '~~~~~~~~~~~~~~~
        ' BEGIN ITEM: 005
        '~~~~~~~~~~~~~~~
        m = InitializeMyCommandItem()
        '~~
        i += 1
        SyntxPos += 1
        '~~
        m.Index = i
        m.DisplayName = "Managed Volumes"
        m.Switch = "/managed"
        m.InputControlType = InputControlTypeEnum.CheckBox
        '~~
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        '~~
        m.SyntaxPosition = SyntxPos

        ReDim Preserve InitializeRSSAdminShowData.Item(i)
        InitializeRSSAdminShowData.Item(i) = m

        '~~~~~~~~~~~~~~~
        ' END ITEM: 005
        '~~~~~~~~~~~~~~~
        '~~~~~~~~~~~~~~~
        ' BEGIN ITEM: 006
        '~~~~~~~~~~~~~~~
        m = InitializeMyCommandItem()
        '~~
        i += 1
        SyntxPos += 1
        '~~
        m.Index = i
        m.DisplayName = "Currently Allocated Media"
        ' Index 6 and position 10; the display text is longer than the switch itself.
        m.Switch = "/media"
        m.InputControlType = InputControlTypeEnum.CheckBox
        '~~
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        '~~
        m.SyntaxPosition = SyntxPos

        ReDim Preserve InitializeRSSAdminShowData.Item(i)
        InitializeRSSAdminShowData.Item(i) = m

        '~~~~~~~~~~~~~~~
        ' END ITEM: 006
        '~~~~~~~~~~~~~~~
        '~~~~~~~~~~~~~~~
        ' BEGIN ITEM: 007
        '~~~~~~~~~~~~~~~
        m = InitializeMyCommandItem()
        '~~
        i += 1
        SyntxPos += 1
        '~~
        m.Index = i
        m.DisplayName = "Concurrency"
        ' The Set list also has "/concurrency:", with a colon and a text value; this one only
        ' queries it.
        m.Switch = "/concurrency"
        m.InputControlType = InputControlTypeEnum.CheckBox
        '~~
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        '~~
        m.SyntaxPosition = SyntxPos

        ReDim Preserve InitializeRSSAdminShowData.Item(i)
        InitializeRSSAdminShowData.Item(i) = m

        '~~~~~~~~~~~~~~~
        ' END ITEM: 007
        '~~~~~~~~~~~~~~~
        '~~~~~~~~~~~~~~~
        ' BEGIN ITEM: 008
        '~~~~~~~~~~~~~~~
        m = InitializeMyCommandItem()
        '~~
        i += 1
        SyntxPos += 1
        '~~
        m.Index = i
        m.DisplayName = "Admin Exempt"
        ' Last check box: i = 8 and SyntaxPosition 12, so Help below gets 9 and 13.
        m.Switch = "/adminexempt"
        m.InputControlType = InputControlTypeEnum.CheckBox
        '~~
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        '~~
        m.SyntaxPosition = SyntxPos

        ReDim Preserve InitializeRSSAdminShowData.Item(i)
        InitializeRSSAdminShowData.Item(i) = m

        '~~~~~~~~~~~~~~~
        ' END ITEM: 008
        '~~~~~~~~~~~~~~~
        Dim eh As New MyCommandItem
        '~~~~~~~~~~~~~~~
        ' BEGIN ITEM: 009
        '~~~~~~~~~~~~~~~
        i += 1
        ' Help always comes last: i = 9 and position 13, so Count ends up 10.
        SyntxPos += 1
        '~~
        eh.Index = i
        ' eh comes from New rather than InitializeMyCommandItem, and no InputControlType is
        ' assigned to it.
        eh.DisplayName = "Help"
        eh.Switch = "/?"
        ' In this list only Help sets ExecuteOnDBLClick and IsHelpItem, and it uses the Help
        ' colour rather than the group colour.
        eh.ExecuteOnDBLClick = True
        '~~
        eh.PermanentBgColor = globalHelpItemBackgroundColoR_
        eh.IsHelpItem = True
        '~~
        eh.SyntaxPosition = SyntxPos

        ' The same grow-then-store step; afterwards the upper bound is 9, matching the Count
        ' written below.
        ReDim Preserve InitializeRSSAdminShowData.Item(i)
        InitializeRSSAdminShowData.Item(i) = eh

        '~~~~~~~~~~~~~~~
        ' END ITEM: 009
        '~~~~~~~~~~~~~~~

        InitializeRSSAdminShowData.Count = i + 1
    End Function
End Module
