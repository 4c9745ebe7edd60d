''' <summary>
''' Builds the parameter list for setting Netsh RemoteAccess WAN port options: a required device
''' name, three enabled/disabled choices, a phone number and a port limit, then a Help entry, with
''' the collection ending its branch. Entries are appended one slot at a time with ReDim Preserve,
''' using a counter that starts at -1 and later sets Count. Positions are numbered locally from the
''' shared globalNextSyntaxPosition_, which each call raises by one.
''' </summary>
Module RemoteAccess_Set_WANPorts

    Public Function InitializeNetshRemoteAccessRemoteAccessSetWANPortsData() As MyCommandItemCollection
        Dim CommandItemCollection As New MyCommandItemCollection
        Dim CurrentMyCommandItem As MyCommandItem
        Dim c As Integer = -1

        CommandItemCollection.ExtractDataOfSelectedItemOnly = False
        CommandItemCollection.IsEndOfBranch = True


        CurrentMyCommandItem = New MyCommandItem
        CommandItemCollection.CurrentlySelectedItemIndex = -1
        ' With the global at 6 on entry it becomes 7; device name then gets 8, rasinonly 9,
        ' ddinout 10, ddoutonly 11, phone 12, maxports 13 and Help 14.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim h As Integer = globalNextSyntaxPosition_

        CurrentMyCommandItem = InitializeMyCommandItem()
        c = c + 1
        h = h + 1
        CurrentMyCommandItem.Index = c
        CurrentMyCommandItem.DisplayName = "device name"
        CurrentMyCommandItem.Switch = "device="
        CurrentMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' Only device name is flagged IsRequired; the other five parameters are left optional in
        ' this list.
        CurrentMyCommandItem.IsRequired = True

        CurrentMyCommandItem.ConcatenateTextValueToPrevText = True
        CurrentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CurrentMyCommandItem.SyntaxPosition = h

        ' c began at -1, so this first ReDim Preserve creates slot 0; each later one adds a slot
        ' and keeps the entries already stored.
        ReDim Preserve CommandItemCollection.Item(c)
        CommandItemCollection.Item(c) = CurrentMyCommandItem

        CurrentMyCommandItem = InitializeMyCommandItem()
        c = c + 1
        h = h + 1
        CurrentMyCommandItem.Index = c
        CurrentMyCommandItem.DisplayName = "RAS in only"
        CurrentMyCommandItem.Switch = "rasinonly="
        ' rasinonly, ddinout and ddoutonly each pair a text field with a combo box filled from the
        ' shared enabledDisabledCombo_ and are marked AutoQuote, unlike the plain text fields.
        CurrentMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        CurrentMyCommandItem.AutoQuote = True
        CurrentMyCommandItem.ComboBoxItems = enabledDisabledCombo_
        CurrentMyCommandItem.ConcatenateTextValueToPrevText = True
        CurrentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CurrentMyCommandItem.SyntaxPosition = h


        ReDim Preserve CommandItemCollection.Item(c)
        CommandItemCollection.Item(c) = CurrentMyCommandItem

        CurrentMyCommandItem = InitializeMyCommandItem()
        c = c + 1
        h = h + 1
        CurrentMyCommandItem.Index = c
        CurrentMyCommandItem.DisplayName = "demand dial in/out"
        CurrentMyCommandItem.Switch = "ddinout="
        CurrentMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        CurrentMyCommandItem.AutoQuote = True
        CurrentMyCommandItem.ComboBoxItems = enabledDisabledCombo_
        CurrentMyCommandItem.ConcatenateTextValueToPrevText = True
        CurrentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CurrentMyCommandItem.SyntaxPosition = h


        ReDim Preserve CommandItemCollection.Item(c)
        CommandItemCollection.Item(c) = CurrentMyCommandItem

        CurrentMyCommandItem = InitializeMyCommandItem()
        c = c + 1
        h = h + 1
        CurrentMyCommandItem.Index = c
        CurrentMyCommandItem.DisplayName = "demand dial out only"
        CurrentMyCommandItem.Switch = "ddoutonly="
        CurrentMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        CurrentMyCommandItem.AutoQuote = True
        CurrentMyCommandItem.ComboBoxItems = enabledDisabledCombo_
        CurrentMyCommandItem.ConcatenateTextValueToPrevText = True
        CurrentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CurrentMyCommandItem.SyntaxPosition = h


        ReDim Preserve CommandItemCollection.Item(c)
        CommandItemCollection.Item(c) = CurrentMyCommandItem

        CurrentMyCommandItem = InitializeMyCommandItem()
        c = c + 1
        h = h + 1
        CurrentMyCommandItem.Index = c
        CurrentMyCommandItem.DisplayName = "device phone number"
        CurrentMyCommandItem.Switch = "phone="
        CurrentMyCommandItem.InputControlType = InputControlTypeEnum.TextBox

        CurrentMyCommandItem.ConcatenateTextValueToPrevText = True
        CurrentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CurrentMyCommandItem.SyntaxPosition = h

        ReDim Preserve CommandItemCollection.Item(c)
        CommandItemCollection.Item(c) = CurrentMyCommandItem

        CurrentMyCommandItem = InitializeMyCommandItem()
        c = c + 1
        h = h + 1
        CurrentMyCommandItem.Index = c
        CurrentMyCommandItem.DisplayName = "maximum number of ports"
        CurrentMyCommandItem.Switch = "maxports="
        CurrentMyCommandItem.InputControlType = InputControlTypeEnum.TextBox

        CurrentMyCommandItem.ConcatenateTextValueToPrevText = True
        CurrentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CurrentMyCommandItem.SyntaxPosition = h

        ReDim Preserve CommandItemCollection.Item(c)
        CommandItemCollection.Item(c) = CurrentMyCommandItem


        Dim newItemMyCommandItem As MyCommandItem
        ' The Help entry is built with New rather than InitializeMyCommandItem, and it takes the
        ' help background and IsHelpItem instead of the group colour.
        newItemMyCommandItem = New MyCommandItem
        c = c + 1
        h = h + 1
        newItemMyCommandItem.Index = c
        newItemMyCommandItem.DisplayName = "Help"
        newItemMyCommandItem.Switch = "?"
        newItemMyCommandItem.ExecuteOnDBLClick = True
        newItemMyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        newItemMyCommandItem.IsHelpItem = True
        newItemMyCommandItem.SyntaxPosition = h


        ReDim Preserve CommandItemCollection.Item(c)
        CommandItemCollection.Item(c) = newItemMyCommandItem

        ' c ends at 6, the Help slot, so Count is 7.
        CommandItemCollection.Count = c + 1
        Return CommandItemCollection

    End Function

End Module
