''' <summary>
''' Builds the option list for the RDP signing command: five option entries and then a Help entry,
''' each appended by growing the Item array one slot at a time. A local counter gives each entry its
''' Index and its array slot. A local position, seeded from the shared globalNextSyntaxPosition_
''' counter, gives each entry its SyntaxPosition. Count is set from the same counter only after the
''' last entry is stored.
''' </summary>
Module RDPSign
    Public Function InitializeRDPSignData() As MyCommandItemCollection
        Dim itemCollection As MyCommandItemCollection
        Dim item As MyCommandItem
        ' Assigning Nothing leaves every field at its default, so Item starts with no array and
        ' the first ReDim Preserve below creates it.
        itemCollection = Nothing
        itemCollection.ExtractDataOfSelectedItemOnly = False
        itemCollection.IsEndOfBranch = True
        itemCollection.CurrentlySelectedItemIndex = -1
        item = Nothing

        ' Starts at -1 so the first increment yields index 0; after the Help entry it holds 5, the
        ' last index.
        Dim counter As Integer = -1
        ' Advances the shared counter by one per call. If it is 10 beforehand it becomes 11, and
        ' the six entries get SyntaxPosition 12 through 17 because each increments the local copy
        ' before using it.
        globalNextSyntaxPosition_ += 1
        Dim syntaxPosition As Integer = globalNextSyntaxPosition_

        item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        item.Index = counter
        item.DisplayName = "SHA1 hash"
        item.Switch = "/sha1"
        item.InputControlType = InputControlTypeEnum.TextBox
        item.IsRequired = True
        item.AutoQuote = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ' Grows the array by one slot and keeps the earlier entries; every entry below repeats
        ' this increment, ReDim and store sequence.
        ReDim Preserve itemCollection.Item(counter)
        itemCollection.Item(counter) = item

        item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        item.Index = counter
        item.DisplayName = "Quiet mode"
        item.Switch = "/q"
        ' Quiet and verbose each list the other's switch with a trailing minus, which ties the two
        ' checkboxes together as a pair.
        item.ExclusiveList = "/v-"
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve itemCollection.Item(counter)
        itemCollection.Item(counter) = item

        item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        item.Index = counter
        item.DisplayName = "Verbose mode"
        item.Switch = "/v"
        item.ExclusiveList = "/q-"
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve itemCollection.Item(counter)
        itemCollection.Item(counter) = item

        item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        item.Index = counter
        item.DisplayName = "Test signing and output results without actually replacing any input files"
        item.Switch = "/l"
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve itemCollection.Item(counter)
        itemCollection.Item(counter) = item

        item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        item.Index = counter
        item.DisplayName = "RDP file name"
        ' This is the only entry here with no Switch, so it is described only by its text value
        ' and the .rdp filter for the open-file dialog.
        item.InputControlType = InputControlTypeEnum.TextBox
        item.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        item.IsRequired = True
        item.AutoQuote = True
        item.FileFilterString = "Remote Desktop Protocol files(*.rdp)|*.rdp"
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve itemCollection.Item(counter)
        itemCollection.Item(counter) = item

        Dim helpItem As MyCommandItem
        ' Starts from Nothing instead of InitializeMyCommandItem, so it carries none of the
        ' defaults that function supplies.
        helpItem = Nothing
        counter += 1
        syntaxPosition += 1
        helpItem.Index = counter
        helpItem.DisplayName = "Help"
        helpItem.Switch = "/?"
        helpItem.ExecuteOnDBLClick = True
        helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True
        helpItem.SyntaxPosition = syntaxPosition
        ReDim Preserve itemCollection.Item(counter)
        itemCollection.Item(counter) = helpItem

        ' One past the last index: with six entries counter is 5 and Count is 6, matching the
        ' array length.
        itemCollection.Count = counter + 1

        Return itemCollection
    End Function

End Module
