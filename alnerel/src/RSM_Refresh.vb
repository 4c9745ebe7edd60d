''' <summary>
''' Builds the option list for the RSM refresh command screen: five text-box identifiers for a
''' library, physical media and media type, then a help entry. Each entry comes from
''' InitializeMyCommandItem and gets its switch, flags, color group and syntax position. It is then
''' appended to the result's Item array, which grows by one slot per entry, and Count is set at the
''' end from the last index.
''' </summary>
Module RSM_Refresh

    Public Function InitializeRSMRefreshData() As MyCommandItemCollection

        InitializeRSMRefreshData.ExtractDataOfSelectedItemOnly = False
        InitializeRSMRefreshData.IsEndOfBranch = True
        InitializeRSMRefreshData.CurrentlySelectedItemIndex = -1
        Dim o As New MyCommandItem
        ' i is the zero-based slot of the current entry; it starts at -1 so the first increment
        ' yields 0. j starts at 2 so the first entry gets syntax position 3, and j stays equal to
        ' i + 3 throughout.
        Dim i As Integer = -1
        Dim j As Integer = 2                 ' Syntax Position

        ' Library ID (FriendlyName)
        o = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        o.Index = i
        o.DisplayName = "Library ID (FriendlyName)"
        o.Switch = "/lf"
        ' Every identifier entry in this list sets ExclusiveToAll, and none sets
        ' ExemptFromExclusiveToAll.
        o.ExclusiveToAll = True
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = j
        ' ReDim Preserve must come before the assignment: it widens the array to upper bound i and
        ' keeps the earlier entries, whereas assigning Item(i) first would index past the end.
        ReDim Preserve InitializeRSMRefreshData.Item(i)
        InitializeRSMRefreshData.Item(i) = o

        ' Library ID (GUID)
        o = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        o.Index = i
        o.DisplayName = "Library ID (GUID)"
        o.Switch = "/lg"
        o.ExclusiveToAll = True
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = j
        ReDim Preserve InitializeRSMRefreshData.Item(i)
        InitializeRSMRefreshData.Item(i) = o

        ' Physical Media ID (FriendlyName)
        o = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        o.Index = i
        o.DisplayName = "Physical Media ID (FriendlyName)"
        o.Switch = "/pf"
        o.ExclusiveToAll = True
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        o.SyntaxPosition = j
        ReDim Preserve InitializeRSMRefreshData.Item(i)
        InitializeRSMRefreshData.Item(i) = o

        ' Physical MediaID (GUID)
        o = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        o.Index = i
        o.DisplayName = "Physical MediaID (GUID)"
        o.Switch = "/pg"
        o.ExclusiveToAll = True
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        o.SyntaxPosition = j
        ReDim Preserve InitializeRSMRefreshData.Item(i)
        InitializeRSMRefreshData.Item(i) = o

        ' MediaType ID (GUID)
        o = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        o.Index = i
        o.DisplayName = "Media Type ID (GUID)"
        o.Switch = "/tg"
        o.ExclusiveToAll = True
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        o.SyntaxPosition = j
        ReDim Preserve InitializeRSMRefreshData.Item(i)
        InitializeRSMRefreshData.Item(i) = o

        ' Help Data
        Dim uItem As New MyCommandItem
        i = i + 1
        j = j + 1
        uItem.Index = i
        uItem.DisplayName = "Help"
        uItem.Switch = "/?"
        uItem.ExecuteOnDBLClick = True
        uItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        uItem.IsHelpItem = True
        uItem.SyntaxPosition = j
        ReDim Preserve InitializeRSMRefreshData.Item(i)
        InitializeRSMRefreshData.Item(i) = uItem

        ' Six entries leave i at 5, so Count becomes 6, matching the array's length.
        InitializeRSMRefreshData.Count = i + 1

    End Function


End Module
