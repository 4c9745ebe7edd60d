''' <summary>
''' Builds and returns a fresh four-entry command item collection for deleting IPv6 DNS server
''' entries: a shared interface-name item, an address item whose combo offers "all", a validate item
''' and a help item. Two counters drive the layout: indeX_ starts at -1 and syntaxposition_ at 6,
''' and each entry bumps both before use, so the entries land in slots 0 to 3 with syntax positions
''' 7 to 10. The array grows one slot per entry through ReDim Preserve, and Count is set only at the
''' end.
''' </summary>
Module IPv6_IPv6_Delete_DNS
    Public Function InitializeNetshInterfaceIPv6IPv6DeleteDNSData() As MyCommandItemCollection
        Dim DeleteDNSCollection_V1 As MyCommandItemCollection = New MyCommandItemCollection
        Dim AddCommand As MyCommandItem = New MyCommandItem
        Dim indeX_ As Integer = -1
        ' Starting at 6 puts the first entry at syntax position 7, the same first position the
        ' interface and prefix-policy builders write by hand.
        Dim syntaxposition_ As Integer = 6


        With DeleteDNSCollection_V1
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With

        indeX_ += 1
        syntaxposition_ += 1
        ' Preserve keeps the earlier slots; without it each growth would wipe the entries already
        ' stored.
        ReDim Preserve DeleteDNSCollection_V1.Item(indeX_)
        DeleteDNSCollection_V1.Item(indeX_) = InitializeNesthInterfaceNameSharedSwitchData()
        With DeleteDNSCollection_V1.Item(indeX_)
            .Index = indeX_
            .SyntaxPosition = syntaxposition_
            .UnSupportedOSString = osKeyStringS_.WindowsServer2003
        End With

        AddCommand = InitializeMyCommandItem()
        With AddCommand
            indeX_ += 1
            syntaxposition_ += 1
            .Index = indeX_
            .DisplayName = "IPv6 Address"
            .Switch = "address="
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            ' Only slot 0 exists, so both IncrementComboIndex(False, True) calls below must yield
            ' 0, or the assignments fall out of range.
            ReDim .ComboBoxItems.Item(0)
            .ComboBoxItems.Count = 1
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Delete all DNS addresses"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "all"
            .ConcatenateTextValueToPrevText = True
            .AutoQuote = True
            .SyntaxPosition = syntaxposition_
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        ' The slot is grown only after AddCommand is fully built, and its upper bound equals the
        ' Index just written, which is 1 here.
        ReDim Preserve DeleteDNSCollection_V1.Item(indeX_)
        DeleteDNSCollection_V1.Item(indeX_) = AddCommand

        AddCommand = InitializeMyCommandItem()
        With AddCommand
            indeX_ += 1
            syntaxposition_ += 1
            .Index = indeX_
            .DisplayName = "Validate"
            .Switch = "validate="
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .AutoQuote = True
            .ComboBoxItems = yesNoCombO_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxposition_
        End With
        ReDim Preserve DeleteDNSCollection_V1.Item(indeX_)
        DeleteDNSCollection_V1.Item(indeX_) = AddCommand

        ' The help item starts from New rather than InitializeMyCommandItem, so it gets none of
        ' that helper's setup.
        AddCommand = New MyCommandItem
        With AddCommand
            indeX_ += 1
            syntaxposition_ += 1
            .Index = indeX_
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = syntaxposition_
        End With

        ReDim Preserve DeleteDNSCollection_V1.Item(indeX_)
        DeleteDNSCollection_V1.Item(indeX_) = AddCommand

        ' Count is the array length: the last index 3 plus one gives 4, which matches the slots
        ' created by the ReDim calls.
        DeleteDNSCollection_V1.Count = indeX_ + 1



        Return DeleteDNSCollection_V1

    End Function

End Module
