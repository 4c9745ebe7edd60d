' Builds the RSDiag option table as a MyCommandItemCollection by appending one entry at a time.
' Two counters drive the appends: l is the next array slot and Index, and s is the SyntaxPosition,
' which stays two ahead of l. Each block starts from a fresh item, fills it, grows the Item array
' by one with ReDim Preserve and stores the item. Count is set only once, from the last slot,
' after all fifteen entries are in. Most entries are marked ExclusiveToAll, while two are exempt
' and carry DependencyPolicies strings that begin with another entry's switch.
Imports alnerel.Functions

Module RSDiag

    Public Function InitializeRSDiagData() As MyCommandItemCollection

        ' No ParentName is set and the Item array starts unallocated; the first ReDim Preserve
        ' creates it.
        Dim bck As New MyCommandItemCollection
        bck.ExtractDataOfSelectedItemOnly = False
        bck.IsEndOfBranch = True
        bck.CurrentlySelectedItemIndex = -1

        Dim mit As MyCommandItem

        Dim l, s As Integer
        ' l starts at -1 and s at 1 so the increments at the top of each block give the first
        ' entry Index 0 and SyntaxPosition 2. Every later entry keeps s = l + 2, ending with the
        ' help entry at 14 and 16.
        l = -1
        s = 1

        ' Each block takes a fresh item from InitializeMyCommandItem, so flags set on the previous
        ' entry, such as ExemptFromExclusiveToAll, do not carry into the next one.
        mit = InitializeMyCommandItem()
        l += 1
        s += 1
        mit.Index = l
        mit.DisplayName = "Cancel Job"
        mit.ExclusiveToAll = True
        mit.Switch = "/c"
        mit.InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox
        mit.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mit.SyntaxPosition = s
        ' ReDim Preserve grows the array to l + 1 slots and keeps the entries already stored; the
        ' new last slot is then filled with this item.
        ReDim Preserve bck.Item(l)
        bck.Item(l) = mit

        mit = InitializeMyCommandItem()
        l += 1
        s += 1
        mit.Index = l
        mit.DisplayName = "Convert Database Information To Text File"
        mit.ExclusiveToAll = True
        mit.Switch = "/d"
        mit.InputControlType = alnerel.Declarations.InputControlTypeEnum.ComboBox
        ' The bound 4 gives five choices, so Count is set to 5; each choice pairs a label with a
        ' one-letter switch.
        mit.ComboBoxItems.Item = New MyComboBoxItemStruct(4) {}
        mit.ComboBoxItems.Count = 5

        mit.ComboBoxItems.Item(0).DisplayName = "Engine database"
        mit.ComboBoxItems.Item(0).Switch = "e"
        mit.ComboBoxItems.Item(1).DisplayName = "File System Agent database"
        mit.ComboBoxItems.Item(1).Switch = "f"
        mit.ComboBoxItems.Item(2).DisplayName = "File System Agent temporary unmanage database"
        mit.ComboBoxItems.Item(2).Switch = "u"

        mit.ComboBoxItems.Item(3).DisplayName = "File System Agent persistent"
        mit.ComboBoxItems.Item(3).Switch = "a"
        mit.ComboBoxItems.Item(4).DisplayName = "Engine persistent"
        mit.ComboBoxItems.Item(4).Switch = "n"
        mit.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mit.SyntaxPosition = s
        ReDim Preserve bck.Item(l)
        bck.Item(l) = mit

        mit = InitializeMyCommandItem()
        l += 1
        s += 1
        mit.Index = l
        mit.DisplayName = "Dump File Path"
        ' This entry sets no Switch and is exempt from ExclusiveToAll. Its DependencyPolicies
        ' string begins with /d, the switch of the entry just before it, and the rest of the
        ' string is kept as written.
        mit.ExemptFromExclusiveToAll = True
        mit.DependencyPolicies = "/d^14~24"
        mit.BrowseDialogType = alnerel.Declarations.BrowseDialogTypeStruct.FileSave
        mit.InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox
        mit.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mit.SyntaxPosition = s
        ReDim Preserve bck.Item(l)
        bck.Item(l) = mit

        mit = InitializeMyCommandItem()
        l += 1
        s += 1
        mit.Index = l
        mit.DisplayName = "Show Error In formation For Error"
        mit.ExclusiveToAll = True
        mit.Switch = "/e"
        mit.InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox
        mit.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mit.SyntaxPosition = s
        ReDim Preserve bck.Item(l)
        bck.Item(l) = mit

        mit = InitializeMyCommandItem()
        l += 1
        s += 1
        mit.Index = l
        mit.DisplayName = "Show Version Information"
        mit.Switch = "/i"
        mit.ExclusiveToAll = True
        mit.InputControlType = alnerel.Declarations.InputControlTypeEnum.CheckBox
        mit.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mit.SyntaxPosition = s
        ReDim Preserve bck.Item(l)
        bck.Item(l) = mit

        mit = InitializeMyCommandItem()
        l += 1
        s += 1
        mit.Index = l
        mit.DisplayName = "Show Job Information"
        mit.ExclusiveToAll = True
        mit.Switch = "/j"
        mit.InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox
        mit.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mit.SyntaxPosition = s
        ReDim Preserve bck.Item(l)
        bck.Item(l) = mit

        mit = InitializeMyCommandItem()
        l += 1
        s += 1
        mit.Index = l
        mit.DisplayName = "Show Volumes Eligible For Management"
        mit.Switch = "/m"
        mit.ExclusiveToAll = True
        mit.InputControlType = alnerel.Declarations.InputControlTypeEnum.CheckBox
        mit.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mit.SyntaxPosition = s
        ReDim Preserve bck.Item(l)
        bck.Item(l) = mit

        mit = InitializeMyCommandItem()
        l += 1
        s += 1
        mit.Index = l
        mit.DisplayName = "Show Currently Queued Recalls"
        mit.Switch = "/r"
        mit.ExclusiveToAll = True
        mit.InputControlType = alnerel.Declarations.InputControlTypeEnum.CheckBox
        mit.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mit.SyntaxPosition = s
        ReDim Preserve bck.Item(l)
        bck.Item(l) = mit

        mit = InitializeMyCommandItem()
        l += 1
        s += 1
        mit.Index = l
        mit.DisplayName = "Show Currently Queued Recalls With Extended Information"
        ' This entry follows the dump path entry's pattern: the policy starts with /r, the switch
        ' of the entry just above, and the entry is exempt from ExclusiveToAll.
        mit.DependencyPolicies = "/r^14~24"
        mit.Switch = "/f"
        mit.ExemptFromExclusiveToAll = True
        mit.InputControlType = alnerel.Declarations.InputControlTypeEnum.CheckBox
        mit.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mit.SyntaxPosition = s
        ReDim Preserve bck.Item(l)
        bck.Item(l) = mit

        mit = InitializeMyCommandItem()
        l += 1
        s += 1
        mit.Index = l
        mit.DisplayName = "Show Media Information"
        mit.Switch = "/s"
        mit.ExclusiveToAll = True
        mit.InputControlType = alnerel.Declarations.InputControlTypeEnum.CheckBox
        mit.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mit.SyntaxPosition = s
        ReDim Preserve bck.Item(l)
        bck.Item(l) = mit

        mit = InitializeMyCommandItem()
        l += 1
        s += 1
        mit.Index = l
        mit.DisplayName = "Reload Trace Files"
        mit.Switch = "/t"
        mit.ExclusiveToAll = True
        mit.InputControlType = alnerel.Declarations.InputControlTypeEnum.CheckBox
        mit.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mit.SyntaxPosition = s
        ReDim Preserve bck.Item(l)
        bck.Item(l) = mit

        mit = InitializeMyCommandItem()
        l += 1
        s += 1
        mit.Index = l
        mit.DisplayName = "Show Volume Information"
        mit.Switch = "/v"
        mit.ExclusiveToAll = True
        mit.InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox
        mit.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mit.SyntaxPosition = s
        ReDim Preserve bck.Item(l)
        bck.Item(l) = mit

        mit = InitializeMyCommandItem()
        l += 1
        s += 1
        mit.Index = l
        mit.DisplayName = "Cancel Queued Recall"
        mit.Switch = "/x"
        mit.ExclusiveToAll = True
        mit.InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox
        mit.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mit.SyntaxPosition = s
        ReDim Preserve bck.Item(l)
        bck.Item(l) = mit

        mit = InitializeMyCommandItem()
        l += 1
        s += 1
        mit.Index = l
        mit.DisplayName = "Show Media With Most Current Version Of File"
        mit.Switch = "/w"
        ' This is the only entry in the table with a file-open dialog; the dump path entry uses a
        ' save dialog.
        mit.BrowseDialogType = alnerel.Declarations.BrowseDialogTypeStruct.FileOpen
        mit.ExclusiveToAll = True
        mit.InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox
        mit.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mit.SyntaxPosition = s
        ReDim Preserve bck.Item(l)
        bck.Item(l) = mit

        'help item
        mit = New MyCommandItem()
        l += 1
        s += 1
        mit.Index = l
        mit.DisplayName = "Help"
        mit.Switch = "/?"
        mit.ExecuteOnDBLClick = True
        mit.PermanentBgColor = globalHelpItemBackgroundColoR_
        mit.IsHelpItem = True
        mit.SyntaxPosition = s
        ReDim Preserve bck.Item(l)
        bck.Item(l) = mit

        ' l now holds the last slot, 14, so Count becomes 15; entries added later must go above
        ' this line.
        bck.Count = l + 1
        InitializeRSDiagData = bck

    End Function

End Module
