''' <summary>
''' Builds, on each call, the option list for one command screen: sixteen settings that each pair a
''' label with a switch text ending in "=", followed by a help entry whose switch is "?". Two
''' running counters lay the list out: index starts at -1 and synPos at 6, and each block raises
''' both before using them, so the items fill array slots 0 to 16 and syntax positions 7 to 23 in
''' the order they appear. The first four settings take typed text, and the other twelve offer fixed
''' choices through ComboBoxItems, whose array bound and Count are set separately for each setting.
''' The item array grows one slot per block with ReDim Preserve, and Count is set from the final
''' index only after the help entry is stored.
''' </summary>
Module IPv6_IPv6_Set_Global

    ''' <summary>
    ''' Returns a newly built collection on every call, so anything a caller changes on it does not
    ''' carry over to the next call.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPv6IPv6SetGlobalData() As MyCommandItemCollection
        Dim ic As New MyCommandItemCollection
        With ic
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' Starts at -1, which lies outside the 0-based slots the items fill below.
            .CurrentlySelectedItemIndex = -1
        End With
        Dim mi As MyCommandItem
        ' Starts one below the first slot because every block adds one before it assigns an index,
        ' so the first item lands at 0.
        Dim index As Integer = -1
        ' Every block adds one before use, so syntax position is always index + 7; for example Hop
        ' Limit gets index 0 and position 7. Moving or inserting a block shifts the index and
        ' position of every later item with no other edits.
        Dim synPos As Integer = 6

        ' Each block takes its starting field values from InitializeMyCommandItem() instead of
        ' editing the previous item, so the ComboBoxItems of one item should not leak into the
        ' next.
        mi = InitializeMyCommandItem()
        index = index + 1
        synPos = synPos + 1
        With mi
            .DisplayName = "Hop Limit"
            ' The switch ends with "=", and the typed value is meant to follow it, for example a
            ' hop limit of 64 after "defaultcurhoplimit=".
            .Switch = "defaultcurhoplimit="
            .Index = index
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = synPos
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        With ic
            ' ReDim Preserve raises the upper bound to the new index and keeps the items already
            ' stored, so after this line the array holds index + 1 slots.
            ReDim Preserve .Item(index)
            .Item(index) = mi
        End With

        mi = InitializeMyCommandItem()
        index = index + 1
        synPos = synPos + 1
        With mi
            .DisplayName = "Neighbor Cache Limit"
            .Switch = "neighborcachelimit="
            .Index = index
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = synPos
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        With ic
            ReDim Preserve .Item(index)
            .Item(index) = mi
        End With

        mi = InitializeMyCommandItem()
        index = index + 1
        synPos = synPos + 1
        With mi
            .DisplayName = "Route Cache Limit"
            .Switch = "routecachelimit="
            .Index = index
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = synPos
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        With ic
            ReDim Preserve .Item(index)
            .Item(index) = mi
        End With

        mi = InitializeMyCommandItem()
        index = index + 1
        synPos = synPos + 1
        With mi
            .DisplayName = "Reassembly Limit"
            .Switch = "reassemblylimit="
            .Index = index
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = synPos
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        With ic
            ReDim Preserve .Item(index)
            .Item(index) = mi
        End With

        mi = InitializeMyCommandItem()
        index = index + 1
        synPos = synPos + 1
        With mi
            .DisplayName = "ICMP Redirects"
            ' From here on, the value after "=" is one of the option switches below rather than
            ' free text, for example "icmpredirects=" with "disabled".
            .Switch = "icmpredirects="
            .Index = index
            .InputControlType = InputControlTypeEnum.ComboBox
            ' The upper bound 1 gives two slots, matching Count = 2 and the two options below.
            ' Adding an option means raising both this bound and Count, or the extra slot index
            ' falls outside the array.
            ReDim .ComboBoxItems.Item(1)
            With .ComboBoxItems
                .Count = 2
                ' This call with True as its first argument comes before every option list, and
                ' its return value is discarded. Only the later calls with False supply the slot
                ' numbers, which must stay within the bound set above.
                IncrementComboIndex(True, True)
                ' Each option sets its DisplayName and then its Switch, with a separate
                ' IncrementComboIndex call for each property.
                .Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
                .Item(IncrementComboIndex(False, True)).Switch = "enabled"
                .Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
                .Item(IncrementComboIndex(False, True)).Switch = "disabled"
            End With
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = synPos
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        With ic
            ReDim Preserve .Item(index)
            .Item(index) = mi
        End With

        mi = InitializeMyCommandItem()
        index = index + 1
        synPos = synPos + 1
        With mi
            .DisplayName = "Source Routing Behavior"
            .Switch = "sourceroutingbehavior="
            .Index = index
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Three options need upper bound 2 and Count 3, unlike the two-option settings.
            ReDim .ComboBoxItems.Item(2)
            With .ComboBoxItems
                .Count = 3
                IncrementComboIndex(True, True)
                .Item(IncrementComboIndex(False, True)).DisplayName = "Drop"
                .Item(IncrementComboIndex(False, True)).Switch = "drop"
                .Item(IncrementComboIndex(False, True)).DisplayName = "Forward"
                .Item(IncrementComboIndex(False, True)).Switch = "forward"
                ' The shown label contains a space, but the switch text has none ("dontforward"),
                ' so only the label is free to change without changing the emitted text.
                .Item(IncrementComboIndex(False, True)).DisplayName = "Dont forward"
                .Item(IncrementComboIndex(False, True)).Switch = "dontforward"
            End With
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = synPos
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        With ic
            ReDim Preserve .Item(index)
            .Item(index) = mi
        End With

        mi = InitializeMyCommandItem()
        index = index + 1
        synPos = synPos + 1
        With mi
            .DisplayName = "Task Off-load"
            .Switch = "taskoffload="
            .Index = index
            .InputControlType = InputControlTypeEnum.ComboBox
            ReDim .ComboBoxItems.Item(1)
            With .ComboBoxItems
                .Count = 2
                IncrementComboIndex(True, True)
                .Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
                .Item(IncrementComboIndex(False, True)).Switch = "enabled"
                .Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
                .Item(IncrementComboIndex(False, True)).Switch = "disabled"
            End With
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = synPos
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        With ic
            ReDim Preserve .Item(index)
            .Item(index) = mi
        End With

        mi = InitializeMyCommandItem()
        index = index + 1
        synPos = synPos + 1
        With mi
            .DisplayName = "Media Sense"
            .Switch = "mediasense="
            .Index = index
            .InputControlType = InputControlTypeEnum.ComboBox
            ReDim .ComboBoxItems.Item(1)
            With .ComboBoxItems
                .Count = 2
                IncrementComboIndex(True, True)
                .Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
                .Item(IncrementComboIndex(False, True)).Switch = "enabled"
                .Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
                .Item(IncrementComboIndex(False, True)).Switch = "disabled"
            End With
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = synPos
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        With ic
            ReDim Preserve .Item(index)
            .Item(index) = mi
        End With

        mi = InitializeMyCommandItem()
        index = index + 1
        synPos = synPos + 1
        With mi
            .DisplayName = "Media Sense Event Log"
            .Switch = "mediasenseeventlog="
            .Index = index
            .InputControlType = InputControlTypeEnum.ComboBox
            ReDim .ComboBoxItems.Item(1)
            With .ComboBoxItems
                .Count = 2
                IncrementComboIndex(True, True)
                .Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
                .Item(IncrementComboIndex(False, True)).Switch = "enabled"
                .Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
                .Item(IncrementComboIndex(False, True)).Switch = "disabled"
            End With
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = synPos
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        With ic
            ReDim Preserve .Item(index)
            .Item(index) = mi
        End With

        mi = InitializeMyCommandItem()
        index = index + 1
        synPos = synPos + 1
        With mi
            .DisplayName = "Multicast Support Level"
            ' The label and the switch name differ here ("Multicast Support Level" against
            ' "mldlevel="), so searching for one will not find the other.
            .Switch = "mldlevel="
            .Index = index
            .InputControlType = InputControlTypeEnum.ComboBox
            ReDim .ComboBoxItems.Item(2)
            With .ComboBoxItems
                .Count = 3
                IncrementComboIndex(True, True)
                ' The long labels describe the behaviour, while the switches stay short: "none",
                ' "sendonly" and "all".
                .Item(IncrementComboIndex(False, True)).DisplayName = "No sending or recieving of mulitcast packets"
                .Item(IncrementComboIndex(False, True)).Switch = "none"
                .Item(IncrementComboIndex(False, True)).DisplayName = "Multicast packets can be sent but not received"
                .Item(IncrementComboIndex(False, True)).Switch = "sendonly"
                .Item(IncrementComboIndex(False, True)).DisplayName = "Multicast packets can be sent as well as received"
                .Item(IncrementComboIndex(False, True)).Switch = "all"
            End With
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = synPos
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        With ic
            ReDim Preserve .Item(index)
            .Item(index) = mi
        End With

        mi = InitializeMyCommandItem()
        index = index + 1
        synPos = synPos + 1
        With mi
            .DisplayName = "Maximum MLD Version Supported By Host"
            .Switch = "mldversion="
            .Index = index
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Three versions give upper bound 2 and Count 3, as with Source Routing Behavior.
            ReDim .ComboBoxItems.Item(2)
            With .ComboBoxItems
                .Count = 3
                IncrementComboIndex(True, True)
                .Item(IncrementComboIndex(False, True)).DisplayName = "Version 1"
                .Item(IncrementComboIndex(False, True)).Switch = "version1"
                .Item(IncrementComboIndex(False, True)).DisplayName = "Version 2"
                .Item(IncrementComboIndex(False, True)).Switch = "version2"
                .Item(IncrementComboIndex(False, True)).DisplayName = "Version 3"
                .Item(IncrementComboIndex(False, True)).Switch = "version3"
            End With
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = synPos
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        With ic
            ReDim Preserve .Item(index)
            .Item(index) = mi
        End With

        mi = InitializeMyCommandItem()
        index = index + 1
        synPos = synPos + 1
        With mi
            .DisplayName = "Multicast Forwarding"
            ' The remaining two-option settings from here down keep the same Enabled and Disabled
            ' pair, shown as capitalised labels with lowercase switches.
            .Switch = "multicastforwarding="
            .Index = index
            .InputControlType = InputControlTypeEnum.ComboBox
            ReDim .ComboBoxItems.Item(1)
            With .ComboBoxItems
                .Count = 2
                IncrementComboIndex(True, True)
                .Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
                .Item(IncrementComboIndex(False, True)).Switch = "enabled"
                .Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
                .Item(IncrementComboIndex(False, True)).Switch = "disabled"
            End With
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = synPos
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        With ic
            ReDim Preserve .Item(index)
            .Item(index) = mi
        End With

        mi = InitializeMyCommandItem()
        index = index + 1
        synPos = synPos + 1
        With mi
            .DisplayName = "Group Forwarded Fragments"
            .Switch = "groupforwardedfragments="
            .Index = index
            .InputControlType = InputControlTypeEnum.ComboBox
            ReDim .ComboBoxItems.Item(1)
            With .ComboBoxItems
                .Count = 2
                IncrementComboIndex(True, True)
                .Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
                .Item(IncrementComboIndex(False, True)).Switch = "enabled"
                .Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
                .Item(IncrementComboIndex(False, True)).Switch = "disabled"
            End With
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = synPos
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        With ic
            ReDim Preserve .Item(index)
            .Item(index) = mi
        End With

        mi = InitializeMyCommandItem()
        index = index + 1
        synPos = synPos + 1
        With mi
            .DisplayName = "Randomize Identifiers"
            .Switch = "randomizeidentifiers="
            .Index = index
            .InputControlType = InputControlTypeEnum.ComboBox
            ReDim .ComboBoxItems.Item(1)
            With .ComboBoxItems
                .Count = 2
                IncrementComboIndex(True, True)
                .Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
                .Item(IncrementComboIndex(False, True)).Switch = "enabled"
                .Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
                .Item(IncrementComboIndex(False, True)).Switch = "disabled"
            End With
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = synPos
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        With ic
            ReDim Preserve .Item(index)
            .Item(index) = mi
        End With

        ' The Store item sits at index 14 and position 21, so its place in the output comes from
        ' its block order rather than from its label.
        mi = InitializeMyCommandItem()
        index = index + 1
        synPos = synPos + 1
        With mi
            ' This block assigns Index before DisplayName and sets PermanentBgColor before
            ' SyntaxPosition. Inside a With block the order of these assignments does not change
            ' the result.
            .Index = index
            .DisplayName = "Store"
            .Switch = "store="
            .InputControlType = InputControlTypeEnum.ComboBox
            ReDim .ComboBoxItems.Item(1)
            With .ComboBoxItems
                .Count = 2
                IncrementComboIndex(True, True)
                ' The labels describe what happens to the address, while the switches carry the
                ' values "active" and "persistent".
                .Item(IncrementComboIndex(False, True)).DisplayName = "Address will disappear on next boot"
                .Item(IncrementComboIndex(False, True)).Switch = "active"
                .Item(IncrementComboIndex(False, True)).DisplayName = "Address will be persistent "
                .Item(IncrementComboIndex(False, True)).Switch = "persistent"
            End With
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = synPos
        End With
        With ic
            ReDim Preserve .Item(index)
            .Item(index) = mi
        End With

        ' This is the last setting: index 15 and syntax position 22. Any setting added after it
        ' still has to come before the help block so that help stays last.
        mi = InitializeMyCommandItem()
        index = index + 1
        synPos = synPos + 1
        With mi
            .DisplayName = "Address Mask Reply"
            .Switch = "addressmaskreply="
            .Index = index
            ' Like every setting from ICMP Redirects onward, this uses a ComboBox, so the user
            ' chooses the value instead of typing it.
            .InputControlType = InputControlTypeEnum.ComboBox
            ReDim .ComboBoxItems.Item(1)
            With .ComboBoxItems
                .Count = 2
                IncrementComboIndex(True, True)
                .Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
                .Item(IncrementComboIndex(False, True)).Switch = "enabled"
                .Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
                .Item(IncrementComboIndex(False, True)).Switch = "disabled"
            End With
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = synPos
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        With ic
            ReDim Preserve .Item(index)
            .Item(index) = mi
        End With

        ' Unlike the settings, the help entry is not built by InitializeMyCommandItem. Only the
        ' fields assigned below are given values here.
        Dim helpItem As MyCommandItem
        ' Continuing the same counters places help after every setting: index 16 and syntax
        ' position 23.
        index = index + 1
        synPos = synPos + 1
        With helpItem
            .Index = index
            .DisplayName = "Help"
            ' The switch has no "=", and InputControlType is never assigned, so no value is
            ' collected to follow it.
            .Switch = "?"
            ' This flag and IsHelpItem are set only on this entry, and they mark it apart from the
            ' sixteen settings along with its own background color.
            .ExecuteOnDBLClick = True
            ' The settings all share globalItemGroup_1_BackgroundColoR_, so this separate color
            ' lets the help entry stand apart visually.
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = synPos
        End With
        With ic
            ' The same grow-by-one ReDim Preserve as the settings, bringing the array to 17 slots.
            ReDim Preserve .Item(index)
            .Item(index) = helpItem
        End With

        ' index now holds the last upper bound (16), so Count becomes 17 and matches the array
        ' length. If an item were added after this line, Count would have to be updated again.
        ic.Count = index + 1
        ' Assigning to the function name sets the return value, and the function returns the
        ' collection when it reaches End Function.
        InitializeNetshInterfaceIPv6IPv6SetGlobalData = ic
    End Function

End Module
