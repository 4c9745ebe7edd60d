''' <summary>
''' Builds the leaf parameter list for changing contact data: four fields, peer name (id=), friendly
''' name (friendlyname=), watch (watch=) and watch permission (watchperm=), then Help. None of the
''' fields is marked required, so any subset of them can be filled in. The two name fields are
''' auto-quoted text boxes. The two watch fields combine a text box with a two-choice combo list and
''' are not auto-quoted.
''' </summary>
Module P2P_Collaboration_Contact_Set

    Public Function InitializeNetshP2PCollaborationContactSetData() As MyCommandItemCollection
        '------------------- P2P Collaboration Contact Set -----------------------------
        Dim Dat As New MyCommandItemCollection
        Dat.ExtractDataOfSelectedItemOnly = False
        Dat.IsEndOfBranch = True
        Dat.CurrentlySelectedItemIndex = -1

        Dim i As Integer = -1
        Dim x As New MyCommandItem
        ' The counter starts at the contact level, and every block increments it before assigning,
        ' so peer name gets 6, friendly name 7, watch 8, watch perm 9 and Help 10.
        Dim SyntaxPosition As Integer = 5


        x = InitializeMyCommandItem()
        i = i + 1
        SyntaxPosition = SyntaxPosition + 1
        x.Index = i
        x.DisplayName = "Peer Name"
        x.Switch = "id="
        x.InputControlType = InputControlTypeEnum.TextBox
        x.AutoQuote = True
        x.ConcatenateTextValueToPrevText = True
        x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        x.SyntaxPosition = SyntaxPosition
        ReDim Preserve Dat.Item(i)
        Dat.Item(i) = x

        x = InitializeMyCommandItem()
        i = i + 1
        SyntaxPosition = SyntaxPosition + 1
        x.Index = i
        x.DisplayName = "Friendly Name"
        x.Switch = "friendlyname="
        x.InputControlType = InputControlTypeEnum.TextBox
        x.AutoQuote = True
        x.ConcatenateTextValueToPrevText = True
        x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        x.SyntaxPosition = SyntaxPosition
        ReDim Preserve Dat.Item(i)
        Dat.Item(i) = x

        x = InitializeMyCommandItem()
        i = i + 1
        SyntaxPosition = SyntaxPosition + 1
        x.Index = i
        x.DisplayName = "Watch"
        x.Switch = "watch="
        x.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' ReDim to upper bound 1 gives exactly two slots, and Count is set to 2 to match, so
        ' adding a third choice means raising both values.
        ReDim x.ComboBoxItems.Item(1)
        x.ComboBoxItems.Count = 2
        ' This is called once with (True, True) before the four writes; the slot that each
        ' following write lands in comes from the return value of IncrementComboIndex(False,
        ' True).
        IncrementComboIndex(True, True)
        x.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "True"
        x.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "true"
        x.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "False"
        x.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "false"
        x.ConcatenateTextValueToPrevText = True
        x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        x.SyntaxPosition = SyntaxPosition
        ReDim Preserve Dat.Item(i)
        Dat.Item(i) = x

        x = InitializeMyCommandItem()
        i = i + 1
        SyntaxPosition = SyntaxPosition + 1
        x.Index = i
        x.DisplayName = "Watch Perm"
        x.Switch = "watchperm="
        x.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' This uses the same two-slot layout as the watch field, with allow and block as the
        ' switches.
        ReDim x.ComboBoxItems.Item(1)
        x.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        x.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow"
        x.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "allow"
        x.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "block"
        x.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "block"
        x.ConcatenateTextValueToPrevText = True
        x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        x.SyntaxPosition = SyntaxPosition
        ReDim Preserve Dat.Item(i)
        Dat.Item(i) = x

        Dim help As MyCommandItem
        help = New MyCommandItem
        i = i + 1
        SyntaxPosition = SyntaxPosition + 1
        help.Index = i
        help.DisplayName = "Help"
        help.Switch = "?"
        help.ExecuteOnDBLClick = True
        help.PermanentBgColor = globalHelpItemBackgroundColoR_
        help.IsHelpItem = True
        help.SyntaxPosition = SyntaxPosition
        ReDim Preserve Dat.Item(i)
        Dat.Item(i) = help

        Dat.Count = i + 1

        Return Dat
        '------------------------------------------------------
    End Function


End Module
