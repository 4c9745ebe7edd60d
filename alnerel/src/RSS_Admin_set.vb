''' <summary>
''' Builds the leaf list of options for the RSS Admin Set command: five value-taking switches
''' followed by a Help item. Each option is prepared in the working variable m, given the next index
''' and the next syntax position, then stored in a slot added with ReDim Preserve. Positions rise by
''' one per item, so the options follow the branch in a fixed order, and Count is set from the final
''' index.
''' </summary>
Module RSS_Admin_Set
    Public Function InitializeRSSAdminSetData() As MyCommandItemCollection
        ' Leaf collection: IsEndOfBranch marks that no deeper level follows, and
        ' ExtractDataOfSelectedItemOnly is False, unlike the branch lists.
        InitializeRSSAdminSetData.ExtractDataOfSelectedItemOnly = False
        InitializeRSSAdminSetData.IsEndOfBranch = True
        InitializeRSSAdminSetData.CurrentlySelectedItemIndex = -1
        '~~
        Dim m As New MyCommandItem
        '~~
        Dim i As Integer = -1
        ' Starts at the branch's position 3 and is incremented before each item: Recall Limit 4,
        ' Media Copies 5, Schedule 6, Concurrency 7, Admin Exempt 8, Help 9.
        Dim SyntxPos As Integer = 3

        '~~~~~~~~~~~~~~~
        ' BEGIN ITEM: 000
        '~~~~~~~~~~~~~~~
        m = InitializeMyCommandItem()
        '~~
        i += 1
        SyntxPos += 1
        '~~
        m.Index = i
        m.DisplayName = "Recall Limit"
        m.Switch = "/recalllimit:"
        m.InputControlType = InputControlTypeEnum.TextBox
        ' The Switch ends with a colon and ConcatenateTextValueToPrevText is set, a pairing every
        ' value-taking option here shares.
        m.ConcatenateTextValueToPrevText = True
        '~~
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        '~~
        m.SyntaxPosition = SyntxPos

        ReDim Preserve InitializeRSSAdminSetData.Item(i)
        InitializeRSSAdminSetData.Item(i) = m

        '~~~~~~~~~~~~~~~
        ' END ITEM: 000
        '~~~~~~~~~~~~~~~


        '~~~~~~~~~~~~~~~
        ' BEGIN ITEM: 001
        '~~~~~~~~~~~~~~~
        m = InitializeMyCommandItem()
        '~~
        i += 1
        ' m is reassigned from InitializeMyCommandItem at the start of each item, so each item
        ' starts from that value rather than from the previous one's fields.
        SyntxPos += 1
        '~~
        m.Index = i
        m.DisplayName = "Media Copies"
        m.Switch = "/mediacopies:"
        m.InputControlType = InputControlTypeEnum.TextBox
        m.ConcatenateTextValueToPrevText = True
        '~~
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        '~~
        m.SyntaxPosition = SyntxPos

        ReDim Preserve InitializeRSSAdminSetData.Item(i)
        InitializeRSSAdminSetData.Item(i) = m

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
        m.Switch = "/schedule:"
        m.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' ReDim to upper bound 2 gives three slots, 0 to 2; Count is set separately and must stay
        ' one more than that bound.
        ReDim m.ComboBoxItems.Item(2)
        m.ComboBoxItems.Count = 3
        m.ComboBoxItems.Item(0).DisplayName = "At startup."
        m.ComboBoxItems.Item(0).Switch = "at startup"
        m.ComboBoxItems.Item(1).DisplayName = "At idle."
        m.ComboBoxItems.Item(1).Switch = "at idle"
        m.ComboBoxItems.Item(2).DisplayName = "At login."
        m.ComboBoxItems.Item(2).Switch = "at login"
        ' Schedule is the only item here with AutoQuote set, and the only one whose preset values
        ' contain spaces.
        m.AutoQuote = True
        m.ConcatenateTextValueToPrevText = True
        '~~
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        '~~
        m.SyntaxPosition = SyntxPos

        ReDim Preserve InitializeRSSAdminSetData.Item(i)
        InitializeRSSAdminSetData.Item(i) = m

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
        m.DisplayName = "Concurrency"
        m.Switch = "/concurrency:"
        m.InputControlType = InputControlTypeEnum.TextBox
        m.ConcatenateTextValueToPrevText = True
        '~~
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        '~~
        m.SyntaxPosition = SyntxPos

        ReDim Preserve InitializeRSSAdminSetData.Item(i)
        InitializeRSSAdminSetData.Item(i) = m

        '~~~~~~~~~~~~~~~
        ' END ITEM: 003
        '~~~~~~~~~~~~~~~

        '~~~~~~~~~~~~~~~
        ' BEGIN ITEM: 006
        '~~~~~~~~~~~~~~~
        m = InitializeMyCommandItem()
        '~~
        i += 1
        ' Although the banner says 006, i is 4 here because i counts items actually added; Index
        ' runs 0 to 5 and Count ends at 6.
        SyntxPos += 1
        '~~
        m.Index = i
        m.DisplayName = "Admin Exempt"
        m.Switch = "/adminexempt:"
        m.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Two slots, 0 and 1, so Count is 2; each entry pairs a readable sentence with a Switch of
        ' 1 or 0.
        ReDim m.ComboBoxItems.Item(1)
        m.ComboBoxItems.Count = 2
        m.ComboBoxItems.Item(0).DisplayName = "Admins are exempt from runaway recall limit."
        m.ComboBoxItems.Item(0).Switch = "1"
        m.ComboBoxItems.Item(1).DisplayName = "Admins are not exempt from runaway recall limit."
        m.ComboBoxItems.Item(1).Switch = "0"
        m.ConcatenateTextValueToPrevText = True
        '~~
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        '~~
        m.SyntaxPosition = SyntxPos

        ReDim Preserve InitializeRSSAdminSetData.Item(i)
        InitializeRSSAdminSetData.Item(i) = m

        '~~~~~~~~~~~~~~~
        ' END ITEM: 006
        '~~~~~~~~~~~~~~~
        Dim eh As New MyCommandItem
        '~~~~~~~~~~~~~~~
        ' BEGIN ITEM: 008
        '~~~~~~~~~~~~~~~
        i += 1
        SyntxPos += 1
        '~~
        eh.Index = i
        ' Built from New MyCommandItem rather than InitializeMyCommandItem, and marked with
        ' IsHelpItem and the help background colour instead of taking a value.
        eh.DisplayName = "Help"
        eh.Switch = "/?"
        eh.ExecuteOnDBLClick = True
        '~~
        eh.PermanentBgColor = globalHelpItemBackgroundColoR_
        eh.IsHelpItem = True
        '~~
        eh.SyntaxPosition = SyntxPos

        ReDim Preserve InitializeRSSAdminSetData.Item(i)
        InitializeRSSAdminSetData.Item(i) = eh

        '~~~~~~~~~~~~~~~
        ' END ITEM: 008
        '~~~~~~~~~~~~~~~
        InitializeRSSAdminSetData.Count = i + 1

    End Function
End Module
