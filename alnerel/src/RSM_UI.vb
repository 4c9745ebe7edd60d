''' <summary>
''' Builds the option list for the RSM UI command screen: required operation and UI-type drop-downs,
''' four required identifier text boxes for a computer or library by name or GUID, an optional
''' destination machine name, a display-only-GUIDs check box and a help entry. The four identifiers
''' form a group in which each entry's ExclusiveList names the other three switches. Entries are
''' appended one at a time so that Index, array slot and SyntaxPosition (Index plus 3) stay in step,
''' and Count is set from the last index.
''' </summary>
Module RSM_UI

    Public Function InitializeRSMUIData() As MyCommandItemCollection

        InitializeRSMUIData.ExtractDataOfSelectedItemOnly = False
        InitializeRSMUIData.IsEndOfBranch = True
        ' -1 lies outside the array's zero-based range, so it names no entry.
        InitializeRSMUIData.CurrentlySelectedItemIndex = -1
        Dim o As New MyCommandItem
        Dim i As Integer = -1
        Dim j As Integer = 2                 ' Syntax Position

        '/o Starts, stops, reads, or defines the destination of incoming UI messages
        o = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        o.Index = i
        o.DisplayName = "Operation"
        o.Switch = "/o"
        o.IsRequired = True
        o.InputControlType = InputControlTypeEnum.ComboBox
        ' ReDim to upper bound 2 gives three slots, and Count is set to 3 by hand to match; the /t
        ' list below repeats the same pattern.
        Erase o.ComboBoxItems.Item
        ReDim o.ComboBoxItems.Item(2)
        o.ComboBoxItems.Count = 3
        o.ComboBoxItems.Item(0).DisplayName = "Add new destination (machine name) to the list."
        ' Labels are full sentences while Switch holds the short token: the remove choice carries
        ' delete and the clearing choice carries deleteall.
        o.ComboBoxItems.Item(0).Switch = "add"
        o.ComboBoxItems.Item(1).DisplayName = "Remove destination from the list."

        o.ComboBoxItems.Item(1).Switch = "delete"
        o.ComboBoxItems.Item(2).DisplayName = "Clear all destinations from the list."
        o.ComboBoxItems.Item(2).Switch = "deleteall"
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = j
        ' The array is widened to upper bound i before Item(i) is written; reversing the two steps
        ' would index one past the end.
        ReDim Preserve InitializeRSMUIData.Item(i)
        InitializeRSMUIData.Item(i) = o

        '/t Specifies the type of UI messages to start, stop, define, or read.
        o = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        o.Index = i
        o.DisplayName = "UI Type"
        o.Switch = "/t"
        o.IsRequired = True
        o.InputControlType = InputControlTypeEnum.ComboBox
        Erase o.ComboBoxItems.Item
        ReDim o.ComboBoxItems.Item(2)
        o.ComboBoxItems.Count = 3
        o.ComboBoxItems.Item(0).DisplayName = "UI messages that are informational in nature."
        o.ComboBoxItems.Item(0).Switch = "info"
        o.ComboBoxItems.Item(1).DisplayName = "UI messages that are requesting in nature."

        o.ComboBoxItems.Item(1).Switch = "req"
        o.ComboBoxItems.Item(2).DisplayName = "UI messages that convey error information."
        o.ComboBoxItems.Item(2).Switch = "err"
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = j
        ReDim Preserve InitializeRSMUIData.Item(i)
        InitializeRSMUIData.Item(i) = o

        ' Computer ID (FriendlyName)
        o = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        o.Index = i
        o.DisplayName = "Computer Id (FriendlyName)"
        o.Switch = "/cf"
        ' Each identifier lists the other three identifier switches, each ending in "-". Here /cf
        ' names /cg, /lg and /lf; the /lg entry below names /lf, /cg and /cf. Together the four
        ' lists cover every pair in both directions.
        o.ExclusiveList = "/cg-/lg-/lf-"
        o.IsRequired = True
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        o.SyntaxPosition = j
        ReDim Preserve InitializeRSMUIData.Item(i)
        InitializeRSMUIData.Item(i) = o

        ' Computer ID (GUID)
        o = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        o.Index = i
        o.DisplayName = "Computer ID (GUID)"
        o.Switch = "/cg"
        o.ExclusiveList = "/cf-/lg-/lf-"
        o.IsRequired = True
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        o.SyntaxPosition = j
        ReDim Preserve InitializeRSMUIData.Item(i)
        InitializeRSMUIData.Item(i) = o

        ' Library ID (FriendlyName)
        o = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        o.Index = i
        o.DisplayName = "Library ID (FriendlyName)"
        o.Switch = "/lf"
        o.ExclusiveList = "/lg-/cg-/cf-"
        o.IsRequired = True
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        o.SyntaxPosition = j
        ReDim Preserve InitializeRSMUIData.Item(i)
        InitializeRSMUIData.Item(i) = o

        ' Library ID (GUID)
        o = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        o.Index = i
        o.DisplayName = "Library ID (GUID)"
        o.Switch = "/lg"
        o.ExclusiveList = "/lf-/cg-/cf-"
        o.IsRequired = True
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        o.SyntaxPosition = j
        ReDim Preserve InitializeRSMUIData.Item(i)
        InitializeRSMUIData.Item(i) = o


        '/d The destination machine to which any UI messages are to be written.
        o = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        o.Index = i
        o.DisplayName = "Destination Machine Name"
        ' /d sets no IsRequired, unlike every entry above it.
        o.Switch = "/d"
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        o.SyntaxPosition = j
        ReDim Preserve InitializeRSMUIData.Item(i)
        InitializeRSMUIData.Item(i) = o

        ' Display Only GUIDs
        o = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        o.Index = i
        o.DisplayName = "Display Only GUIDs"
        o.Switch = "/b"
        ' Only this check box sets ExemptFromExclusiveToAll; no entry in this list sets
        ' ExclusiveToAll.
        o.ExemptFromExclusiveToAll = True
        o.InputControlType = InputControlTypeEnum.CheckBox
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        o.SyntaxPosition = j
        ReDim Preserve InitializeRSMUIData.Item(i)
        InitializeRSMUIData.Item(i) = o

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
        ReDim Preserve InitializeRSMUIData.Item(i)
        InitializeRSMUIData.Item(i) = uItem

        ' Nine entries leave i at 8, so Count is 9 and the help entry sits at syntax position 11.
        InitializeRSMUIData.Count = i + 1

    End Function


End Module
