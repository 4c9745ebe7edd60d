''' <summary>
''' Builds the option list for the "/dsgetdc:" command form as a flat MyCommandItemCollection: the
''' shared server entry, the shared domain entry relabelled with this command's switch, and then one
''' entry per extra flag or value. Every entry is appended the same way: ItemIndex and
''' globalSyntaxPosition are bumped together, the Item array is grown by one with ReDim Preserve,
''' and the new entry gets Index = ItemIndex and SyntaxPosition = ItemIndex + 2. Most entries are
''' check boxes in colour group 2, and a band of three entries in group 1 holds the two text boxes
''' for site and account. Count is written last from the final ItemIndex.
''' </summary>
Module NLTest_DSGetDC
    ''' <summary>
    ''' Takes no arguments and returns the finished collection; the function name doubles as the
    ''' return variable, which VB starts at the type's default value and hands back at End Function,
    ''' so every field below is written onto that variable directly.
    ''' </summary>
    Public Function InitializeNLTestDSGetDCData() As MyCommandItemCollection

        ' This function assigns no SubCommandsCollection to any entry, whereas the secure-channel
        ' builder, which sets this flag True, gives each of its entries one.
        InitializeNLTestDSGetDCData.ExtractDataOfSelectedItemOnly = False  'True if command may contain sub-commands
        ' IsEndOfBranch is derived from the line above rather than set on its own, so the two
        ' flags always come out opposite; with False above, IsEndOfBranch comes out True here.
        InitializeNLTestDSGetDCData.IsEndOfBranch = (Not InitializeNLTestDSGetDCData.ExtractDataOfSelectedItemOnly)
        ' -1 lies outside the 0-based Item range, so it matches no entry of this collection when
        ' it is first built.
        InitializeNLTestDSGetDCData.CurrentlySelectedItemIndex = -1
        Dim ItemTemp As New MyCommandItem
        ' Starting at -1 lets every block use the same increment-then-use step, so the first entry
        ' lands at index 0.
        Dim ItemIndex = -1
        ' Starting at 1 rather than 0 leaves the first entry at position 2 once the shared
        ' increment below runs.
        Dim globalSyntaxPosition = 1 'This is important, so the Sub-Comands will be correctly positioned in fixed location form

    ' Because both counters are bumped before use, the first entry gets Index 0 and SyntaxPosition
    ' 2, and every later entry keeps SyntaxPosition = Index + 2; this holds only while each block
    ' increments both counters exactly once.
    ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
    ' ReDim Preserve grows the array to ItemIndex + 1 slots while keeping the entries already
    ' stored; without Preserve the earlier entries would be discarded.
    ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
    ' The server entry comes from the shared switch module, which the DSGetFTI, find-user,
    ' list-deltas and secure-channel change-pwd and query builders also call, so its settings are
    ' defined in one place.
    InitializeNLTestDSGetDCData.Item(ItemIndex) = _NLTest_server_Shared_Switch.InitializeNLTestServerSharedSwitchData()
    ' Index and SyntaxPosition are overwritten after the shared entry is stored, because the
    ' shared function takes no arguments and cannot place it; here it gets Index 0 and
    ' SyntaxPosition 2.
    InitializeNLTestDSGetDCData.Item(ItemIndex).Index = ItemIndex  'Index represent the number of the array of sub-items under item class
    InitializeNLTestDSGetDCData.Item(ItemIndex).SyntaxPosition = globalSyntaxPosition

    ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
        ' The domain entry is likewise shared and lands at Index 1, SyntaxPosition 3.
        InitializeNLTestDSGetDCData.Item(ItemIndex) = _NLTest_Domain_Shared_Switch.InitializeNLTestDomainSharedSwitchData()
        InitializeNLTestDSGetDCData.Item(ItemIndex).Index = ItemIndex  'Index represent the number of the array of sub-items under item class
        InitializeNLTestDSGetDCData.Item(ItemIndex).SyntaxPosition = globalSyntaxPosition

        ' Overriding Switch makes the shared domain entry emit this command's own switch; the
        ' DSGetFTI and the secure-channel change-pwd and query builders reuse the same entry with
        ' their own switch text.
        InitializeNLTestDSGetDCData.Item(ItemIndex).Switch = "/dsgetdc:"


        ' Each option starts from whatever InitializeMyCommandItem() returns and then sets only
        ' the fields it needs, so any field not written here keeps that function's value.
        ItemTemp = InitializeMyCommandItem()
        ' Avoid Self is the first option-specific entry: ItemIndex 1 becomes 2 and
        ' globalSyntaxPosition 3 becomes 4.
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "Avoid Self"
        ItemTemp.Switch = "/avoidself"
        ' Check-box entries set only DisplayName, Switch, input type, colour, Index and
        ' SyntaxPosition; none sets IsRequired, AutoQuote or ConcatenateTextValueToPrevText.
        ItemTemp.InputControlType = InputControlTypeEnum.CheckBox
        ItemTemp.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ' Resizing to exactly ItemIndex + 1 makes the slot written next always the last one, so
        ' the array length stays equal to the number of entries appended.
        ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
        InitializeNLTestDSGetDCData.Item(ItemIndex) = ItemTemp

        ItemTemp = InitializeMyCommandItem()
        ' Back G: Index 3, SyntaxPosition 5.
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "Back G"
        ItemTemp.Switch = "/backg"
        ItemTemp.InputControlType = InputControlTypeEnum.CheckBox
        ItemTemp.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
        InitializeNLTestDSGetDCData.Item(ItemIndex) = ItemTemp


        ' From DNS through RET_NETBIOS each block repeats the same steps; block order alone fixes
        ' Index and SyntaxPosition, so inserting, deleting or reordering a block shifts every
        ' entry after it and must keep the two counters moving together.
        ItemTemp = InitializeMyCommandItem()
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "DNS"
        ItemTemp.Switch = "/dns"
        ItemTemp.InputControlType = InputControlTypeEnum.CheckBox
        ItemTemp.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
        InitializeNLTestDSGetDCData.Item(ItemIndex) = ItemTemp

        ItemTemp = InitializeMyCommandItem()
        ' DS sits at Index 5, SyntaxPosition 7.
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "DS"
        ItemTemp.Switch = "/ds"
        ItemTemp.InputControlType = InputControlTypeEnum.CheckBox
        ItemTemp.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
        InitializeNLTestDSGetDCData.Item(ItemIndex) = ItemTemp

        ItemTemp = InitializeMyCommandItem()
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "DSP"
        ItemTemp.Switch = "/dsp"
        ItemTemp.InputControlType = InputControlTypeEnum.CheckBox
        ItemTemp.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
        InitializeNLTestDSGetDCData.Item(ItemIndex) = ItemTemp

        ItemTemp = InitializeMyCommandItem()
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "Force"
        ItemTemp.Switch = "/force"
        ItemTemp.InputControlType = InputControlTypeEnum.CheckBox
        ItemTemp.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
        InitializeNLTestDSGetDCData.Item(ItemIndex) = ItemTemp

        ItemTemp = InitializeMyCommandItem()
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "GC"
        ItemTemp.Switch = "/gc"
        ItemTemp.InputControlType = InputControlTypeEnum.CheckBox
        ItemTemp.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
        InitializeNLTestDSGetDCData.Item(ItemIndex) = ItemTemp

        ItemTemp = InitializeMyCommandItem()
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "IP"
        ItemTemp.Switch = "/ip"
        ItemTemp.InputControlType = InputControlTypeEnum.CheckBox
        ItemTemp.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
        InitializeNLTestDSGetDCData.Item(ItemIndex) = ItemTemp

        ItemTemp = InitializeMyCommandItem()
        ' KDC sits at Index 10, SyntaxPosition 12.
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "KDC"
        ItemTemp.Switch = "/kdc"
        ItemTemp.InputControlType = InputControlTypeEnum.CheckBox
        ItemTemp.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
        InitializeNLTestDSGetDCData.Item(ItemIndex) = ItemTemp

        ItemTemp = InitializeMyCommandItem()
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "LDAP Only"
        ItemTemp.Switch = "/ldaponly"
        ItemTemp.InputControlType = InputControlTypeEnum.CheckBox
        ItemTemp.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
        InitializeNLTestDSGetDCData.Item(ItemIndex) = ItemTemp

        ItemTemp = InitializeMyCommandItem()
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "NetBIOS"
        ItemTemp.Switch = "/netbios"
        ItemTemp.InputControlType = InputControlTypeEnum.CheckBox
        ItemTemp.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
        InitializeNLTestDSGetDCData.Item(ItemIndex) = ItemTemp

        ItemTemp = InitializeMyCommandItem()
        ' PDC sits at Index 13, SyntaxPosition 15.
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "PDC"
        ItemTemp.Switch = "/pdc"
        ItemTemp.InputControlType = InputControlTypeEnum.CheckBox
        ItemTemp.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
        InitializeNLTestDSGetDCData.Item(ItemIndex) = ItemTemp

        ItemTemp = InitializeMyCommandItem()
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "Time Server"
        ItemTemp.Switch = "/timeserv"
        ItemTemp.InputControlType = InputControlTypeEnum.CheckBox
        ItemTemp.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
        InitializeNLTestDSGetDCData.Item(ItemIndex) = ItemTemp

        ItemTemp = InitializeMyCommandItem()
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "G Time Server"
        ItemTemp.Switch = "/gtimeserv"
        ItemTemp.InputControlType = InputControlTypeEnum.CheckBox
        ItemTemp.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
        InitializeNLTestDSGetDCData.Item(ItemIndex) = ItemTemp

        ItemTemp = InitializeMyCommandItem()
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "Writable"
        ItemTemp.Switch = "/writable"
        ItemTemp.InputControlType = InputControlTypeEnum.CheckBox
        ItemTemp.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
        InitializeNLTestDSGetDCData.Item(ItemIndex) = ItemTemp

        ItemTemp = InitializeMyCommandItem()
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "WS"
        ItemTemp.Switch = "/ws"
        ItemTemp.InputControlType = InputControlTypeEnum.CheckBox
        ItemTemp.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
        InitializeNLTestDSGetDCData.Item(ItemIndex) = ItemTemp

        ItemTemp = InitializeMyCommandItem()
        ' DS_6, DS_8 and DS_9 follow at Index 18 to 20, SyntaxPosition 20 to 22.
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "DS_6"
        ItemTemp.Switch = "/ds_6"
        ItemTemp.InputControlType = InputControlTypeEnum.CheckBox
        ItemTemp.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
        InitializeNLTestDSGetDCData.Item(ItemIndex) = ItemTemp

        ItemTemp = InitializeMyCommandItem()
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "DS_8"
        ItemTemp.Switch = "/ds_8"
        ItemTemp.InputControlType = InputControlTypeEnum.CheckBox
        ItemTemp.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
        InitializeNLTestDSGetDCData.Item(ItemIndex) = ItemTemp

        ItemTemp = InitializeMyCommandItem()
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "DS_9"
        ItemTemp.Switch = "/ds_9"
        ItemTemp.InputControlType = InputControlTypeEnum.CheckBox
        ItemTemp.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
        InitializeNLTestDSGetDCData.Item(ItemIndex) = ItemTemp

        ItemTemp = InitializeMyCommandItem()
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "Try next closest site"
        ItemTemp.Switch = "/try_next_closest_site"
        ItemTemp.InputControlType = InputControlTypeEnum.CheckBox
        ' Try next closest site switches to the group 1 background, starting a band of three
        ' entries (this check box plus the site and account text boxes) coloured apart from the
        ' group 2 flags around them.
        ItemTemp.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
        InitializeNLTestDSGetDCData.Item(ItemIndex) = ItemTemp

        ItemTemp = InitializeMyCommandItem()
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "Site name"
        ItemTemp.Switch = "/site:"
        ' Site name is a text box rather than a check box; its switch ends in a colon and it sets
        ' AutoQuote and ConcatenateTextValueToPrevText to True, which none of the check-box
        ' entries set.
        ItemTemp.InputControlType = InputControlTypeEnum.TextBox
        ItemTemp.AutoQuote = True
        ItemTemp.ConcatenateTextValueToPrevText = True
        ItemTemp.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
        InitializeNLTestDSGetDCData.Item(ItemIndex) = ItemTemp

        ItemTemp = InitializeMyCommandItem()
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ' Account name repeats the site-name settings one step later, at Index 23 and
        ' SyntaxPosition 25.
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "Account name"
        ItemTemp.Switch = "/account:"
        ItemTemp.InputControlType = InputControlTypeEnum.TextBox
        ItemTemp.AutoQuote = True
        ItemTemp.ConcatenateTextValueToPrevText = True
        ItemTemp.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
        InitializeNLTestDSGetDCData.Item(ItemIndex) = ItemTemp

        ItemTemp = InitializeMyCommandItem()
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "RET_DNS"
        ItemTemp.Switch = "/ret_dns"
        ItemTemp.InputControlType = InputControlTypeEnum.CheckBox
        ' RET_DNS returns to the group 2 colour, so the group 1 band covers only Index 21 to 23.
        ItemTemp.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
        InitializeNLTestDSGetDCData.Item(ItemIndex) = ItemTemp

        ItemTemp = InitializeMyCommandItem()
        ' RET_NETBIOS is the last entry: Index 25, SyntaxPosition 27.
        ItemIndex = ItemIndex + 1 : globalSyntaxPosition = globalSyntaxPosition + 1
        ItemTemp.Index = ItemIndex
        ItemTemp.DisplayName = "RET_NETBIOS"
        ItemTemp.Switch = "/ret_netbios"
        ItemTemp.InputControlType = InputControlTypeEnum.CheckBox
        ItemTemp.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ItemTemp.SyntaxPosition = globalSyntaxPosition
        ReDim Preserve InitializeNLTestDSGetDCData.Item(ItemIndex)
        InitializeNLTestDSGetDCData.Item(ItemIndex) = ItemTemp

        ' Count is set from the last ItemIndex, not tallied separately: after 26 appended entries
        ' ItemIndex is 25, so Count becomes 26 and matches the array length as long as this stays
        ' the final step.
        InitializeNLTestDSGetDCData.Count = ItemIndex + 1

    End Function
End Module
