''' <summary>
''' Builds and returns a fixed MyCommandItemCollection of sixteen entries for an eject command:
''' media, slot, drive and stand-alone library identifiers, an action choice, an operation
''' identifier, a GUID-only checkbox and a help entry. Each entry is built the same way. The code
''' takes a value from InitializeMyCommandItem, advances the shared counter and syntax position, and
''' fills the entry's fields. It then grows the Item array by one and stores the entry at the new
''' index. The counter ends as the last index, so Count is set from it only after every entry is
''' stored, and each call builds a new collection.
''' </summary>
Module RSM_Eject
    ''' <summary>
    ''' Takes no input and reads only InitializeMyCommandItem and the global background colour
    ''' fields, so repeated calls give collections with the same contents as long as those globals
    ''' are unchanged.
    ''' </summary>
    Public Function InitializeRSMEjectData() As MyCommandItemCollection

        Dim localCommandItemCollection As New MyCommandItemCollection

        ' The collection-level flags are fixed before any entry is added;
        ' CurrentlySelectedItemIndex of -1 lies outside the 0 to 15 range the entries will occupy,
        ' so it points at no entry.
        localCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        localCommandItemCollection.IsEndOfBranch = True
        localCommandItemCollection.CurrentlySelectedItemIndex = -1

        Dim localMyCommandItem As New MyCommandItem
        ' localCounter starts one below the first index and is incremented before each use, so the
        ' first entry gets Index 0. After the n-th entry it equals n - 1, which is both that
        ' entry's Index and the array's upper bound.
        Dim localCounter As Integer = -1

        ' Also incremented before each use, so syntax positions run from 3 upward in the same
        ' order as the entries: entry 0 gets 3 and the help entry, index 15, gets 18. Moving a
        ' block changes both numbers for every entry after it.
        Dim localSyntaxPosition As Integer = 2

        ' Each block reassigns localMyCommandItem from InitializeMyCommandItem before setting
        ' fields, so an entry starts from that function's result instead of from the settings,
        ' such as Switch or DependencyPolicies, left by the block before it.
        localMyCommandItem = InitializeMyCommandItem()

        localCounter += 1
        localSyntaxPosition += 1

        localMyCommandItem.Index = localCounter
        localMyCommandItem.DisplayName = "Physical Media ID (Friendly Name)"
        localMyCommandItem.Switch = "/pf"
        ' Media, slot, drive and stand-alone library identifier rows carry ExclusiveToAll. The
        ' library rows tied to a slot or drive, and the action, operation and GUID-only rows,
        ' carry ExemptFromExclusiveToAll instead.
        localMyCommandItem.ExclusiveToAll = True
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextBox 'text
        localMyCommandItem.ConcatenateTextValueToPrevText = True
        ' PermanentBgColor groups rows by colour. Media identifiers use group 1. Slot identifiers
        ' and the two library rows after them use group 4. Drive identifiers and every row after
        ' them up to the checkbox use group 2. Stand-alone library rows use group 5.
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = localSyntaxPosition

        ' ReDim Preserve grows the array to upper bound localCounter while keeping earlier
        ' elements, so the array has exactly localCounter + 1 slots. The next line then fills the
        ' new last slot; assigning before the ReDim would index past the end of the array.
        ReDim Preserve localCommandItemCollection.Item(localCounter)
        localCommandItemCollection.Item(localCounter) = localMyCommandItem


        localMyCommandItem = InitializeMyCommandItem()

        localCounter += 1
        localSyntaxPosition += 1

        localMyCommandItem.Index = localCounter
        localMyCommandItem.DisplayName = "Physical Media ID (GUID)"
        localMyCommandItem.ExclusiveToAll = True
        localMyCommandItem.Switch = "/pg"
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextBox 'text
        localMyCommandItem.ConcatenateTextValueToPrevText = True
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve localCommandItemCollection.Item(localCounter)
        localCommandItemCollection.Item(localCounter) = localMyCommandItem


        localMyCommandItem = InitializeMyCommandItem()

        localCounter += 1
        localSyntaxPosition += 1

        localMyCommandItem.Index = localCounter
        localMyCommandItem.DisplayName = "Slot ID (Friendly Name)"
        localMyCommandItem.ExclusiveToAll = True
        localMyCommandItem.Switch = "/sf"
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextBox 'text
        localMyCommandItem.ConcatenateTextValueToPrevText = True
        localMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve localCommandItemCollection.Item(localCounter)
        localCommandItemCollection.Item(localCounter) = localMyCommandItem


        localMyCommandItem = InitializeMyCommandItem()

        localCounter += 1
        localSyntaxPosition += 1

        localMyCommandItem.Index = localCounter
        localMyCommandItem.DisplayName = "Slot ID (GUID)"
        localMyCommandItem.Switch = "/sg"
        localMyCommandItem.ExclusiveToAll = True
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextBox 'text
        localMyCommandItem.ConcatenateTextValueToPrevText = True
        localMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve localCommandItemCollection.Item(localCounter)
        localCommandItemCollection.Item(localCounter) = localMyCommandItem


        localMyCommandItem = InitializeMyCommandItem()

        localCounter += 1
        localSyntaxPosition += 1

        localMyCommandItem.Index = localCounter
        localMyCommandItem.DisplayName = "Library ID (Friendly Name)"
        ' DependencyPolicies ties this library row to the slot switches /sg and /sf. The GUID
        ' variant below repeats the same string, and the drive-side library rows use the same form
        ' with /dg and /df.
        localMyCommandItem.DependencyPolicies = "/sg^14~24,/sf^14~24"

        ' /lf is used by three entries (indices 4, 8 and 10) and /lg by three more (5, 9 and 11).
        ' They differ in DependencyPolicies, exclusivity flag and colour, so Index rather than
        ' Switch tells them apart.
        localMyCommandItem.Switch = "/lf"
        localMyCommandItem.ExemptFromExclusiveToAll = True
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextBox 'text
        localMyCommandItem.ConcatenateTextValueToPrevText = True
        localMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve localCommandItemCollection.Item(localCounter)
        localCommandItemCollection.Item(localCounter) = localMyCommandItem


        localMyCommandItem = InitializeMyCommandItem()

        localCounter += 1
        localSyntaxPosition += 1

        localMyCommandItem.Index = localCounter
        localMyCommandItem.DisplayName = "Library ID (GUID)"
        localMyCommandItem.DependencyPolicies = "/sg^14~24,/sf^14~24"
        localMyCommandItem.Switch = "/lg"
        localMyCommandItem.ExemptFromExclusiveToAll = True
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextBox 'text
        localMyCommandItem.ConcatenateTextValueToPrevText = True
        localMyCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve localCommandItemCollection.Item(localCounter)
        localCommandItemCollection.Item(localCounter) = localMyCommandItem


        localMyCommandItem = InitializeMyCommandItem()

        localCounter += 1
        localSyntaxPosition += 1

        localMyCommandItem.Index = localCounter
        localMyCommandItem.DisplayName = "Drive ID (Friendly Name)"
        localMyCommandItem.ExclusiveToAll = True
        localMyCommandItem.Switch = "/df"
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextBox 'text
        localMyCommandItem.ConcatenateTextValueToPrevText = True
        localMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve localCommandItemCollection.Item(localCounter)
        localCommandItemCollection.Item(localCounter) = localMyCommandItem


        localMyCommandItem = InitializeMyCommandItem()

        localCounter += 1
        localSyntaxPosition += 1

        localMyCommandItem.Index = localCounter
        localMyCommandItem.DisplayName = "Drive ID (GUID)"
        localMyCommandItem.Switch = "/dg"
        localMyCommandItem.ExclusiveToAll = True
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextBox 'text
        localMyCommandItem.ConcatenateTextValueToPrevText = True
        localMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve localCommandItemCollection.Item(localCounter)
        localCommandItemCollection.Item(localCounter) = localMyCommandItem


        localMyCommandItem = InitializeMyCommandItem()

        localCounter += 1
        localSyntaxPosition += 1

        localMyCommandItem.Index = localCounter
        localMyCommandItem.DisplayName = "Library ID (Friendly Name)"
        localMyCommandItem.DependencyPolicies = "/dg^14~24,/df^14~24"
        localMyCommandItem.Switch = "/lf"
        localMyCommandItem.ExemptFromExclusiveToAll = True
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextBox 'text
        localMyCommandItem.ConcatenateTextValueToPrevText = True
        localMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve localCommandItemCollection.Item(localCounter)
        localCommandItemCollection.Item(localCounter) = localMyCommandItem


        localMyCommandItem = InitializeMyCommandItem()

        localCounter += 1
        localSyntaxPosition += 1

        localMyCommandItem.Index = localCounter
        localMyCommandItem.DisplayName = "Library ID (GUID)"
        localMyCommandItem.DependencyPolicies = "/dg^14~24,/df^14~24"
        localMyCommandItem.Switch = "/lg"
        localMyCommandItem.ExemptFromExclusiveToAll = True
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextBox 'text
        localMyCommandItem.ConcatenateTextValueToPrevText = True
        localMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve localCommandItemCollection.Item(localCounter)
        localCommandItemCollection.Item(localCounter) = localMyCommandItem


        localMyCommandItem = InitializeMyCommandItem()

        localCounter += 1
        localSyntaxPosition += 1

        localMyCommandItem.Index = localCounter
        ' Unlike the /lf rows at indices 4 and 8, this one sets no DependencyPolicies and carries
        ' ExclusiveToAll rather than the exemption.
        localMyCommandItem.DisplayName = "Stand-alone Library ID (Friendly Name)"
        localMyCommandItem.ExclusiveToAll = True
        localMyCommandItem.Switch = "/lf"
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextBox 'text
        localMyCommandItem.ConcatenateTextValueToPrevText = True
        localMyCommandItem.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve localCommandItemCollection.Item(localCounter)
        localCommandItemCollection.Item(localCounter) = localMyCommandItem


        localMyCommandItem = InitializeMyCommandItem()

        localCounter += 1
        localSyntaxPosition += 1

        localMyCommandItem.Index = localCounter
        localMyCommandItem.DisplayName = "Stand-alone Library ID (GUID)"
        localMyCommandItem.Switch = "/lg"
        localMyCommandItem.ExclusiveToAll = True
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextBox 'text
        localMyCommandItem.ConcatenateTextValueToPrevText = True
        localMyCommandItem.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve localCommandItemCollection.Item(localCounter)
        localCommandItemCollection.Item(localCounter) = localMyCommandItem


        localMyCommandItem = InitializeMyCommandItem()

        localCounter += 1
        localSyntaxPosition += 1

        localMyCommandItem.Index = localCounter
        localMyCommandItem.DisplayName = "Actions"
        localMyCommandItem.ExemptFromExclusiveToAll = True
        localMyCommandItem.Switch = "/a"
        ' The combo box holds three choices, each pairing the DisplayName shown to the user with
        ' the Switch text used for that choice.
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox 'combobox
        ' New MyComboBoxItemStruct(2) {} declares upper bound 2, giving three elements at indices
        ' 0 to 2, which is why Count is written as 2 + 1. Adding a choice means raising both
        ' numbers together.
        localMyCommandItem.ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
        localMyCommandItem.ComboBoxItems.Count = 2 + 1
        localMyCommandItem.ComboBoxItems.Item(0).DisplayName = "Start the EJECT operation."
        localMyCommandItem.ComboBoxItems.Item(0).Switch = "start"
        localMyCommandItem.ComboBoxItems.Item(1).DisplayName = "Terminate the EJECT operation."
        localMyCommandItem.ComboBoxItems.Item(1).Switch = "stop"
        localMyCommandItem.ComboBoxItems.Item(2).DisplayName = "Queue media for ejection."
        localMyCommandItem.ComboBoxItems.Item(2).Switch = "queue"
        localMyCommandItem.ConcatenateTextValueToPrevText = True
        localMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve localCommandItemCollection.Item(localCounter)
        localCommandItemCollection.Item(localCounter) = localMyCommandItem


        localMyCommandItem = InitializeMyCommandItem()

        localCounter += 1
        localSyntaxPosition += 1

        localMyCommandItem.Index = localCounter
        localMyCommandItem.DisplayName = "Eject Operation ID"
        localMyCommandItem.Switch = "/o"
        localMyCommandItem.ExemptFromExclusiveToAll = True
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextBox 'text
        localMyCommandItem.ConcatenateTextValueToPrevText = True
        localMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve localCommandItemCollection.Item(localCounter)
        localCommandItemCollection.Item(localCounter) = localMyCommandItem


        localMyCommandItem = InitializeMyCommandItem()

        localCounter += 1
        localSyntaxPosition += 1

        localMyCommandItem.Index = localCounter
        localMyCommandItem.DisplayName = "Display Only Eject Operation GUIDs"
        localMyCommandItem.Switch = "/b"
        localMyCommandItem.ExemptFromExclusiveToAll = True
        ' This checkbox row leaves ConcatenateTextValueToPrevText unset, unlike the text and combo
        ' rows, so it keeps whatever value InitializeMyCommandItem gives it.
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox 'checkbox
        localMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve localCommandItemCollection.Item(localCounter)
        localCommandItemCollection.Item(localCounter) = localMyCommandItem


        ' The help entry is created with New rather than InitializeMyCommandItem, so it holds only
        ' the fields set below plus MyCommandItem's own defaults. It is the only row here with
        ' IsHelpItem and ExecuteOnDBLClick set, and it sets no InputControlType.
        Dim myHelpRSMCommandItem As New MyCommandItem

        localCounter += 1
        localSyntaxPosition += 1

        myHelpRSMCommandItem.Index = localCounter
        myHelpRSMCommandItem.DisplayName = "Help"
        myHelpRSMCommandItem.Switch = "/?"
        myHelpRSMCommandItem.ExecuteOnDBLClick = True
        myHelpRSMCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        myHelpRSMCommandItem.IsHelpItem = True
        myHelpRSMCommandItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve localCommandItemCollection.Item(localCounter)
        localCommandItemCollection.Item(localCounter) = myHelpRSMCommandItem


        ' Count is one more than the last index: sixteen entries leave localCounter at 15, giving
        ' Count 16, which matches the array length.
        localCommandItemCollection.Count = localCounter + 1


        Return localCommandItemCollection
    End Function



End Module
