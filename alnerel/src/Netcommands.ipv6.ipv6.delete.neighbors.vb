''' <summary>
''' Builds and returns a fresh five-entry collection for deleting IPv6 neighbor entries: the shared
''' interface-name item with its switch set to interface=, an address, a sub-interface LUID, a store
''' choice and help. As in the DNS builder, indeX_ starts from -1 and syntaxposition_ from 6, and
''' both are bumped before each entry, giving slots 0 to 4 and syntax positions 7 to 11. The array
''' grows one ReDim Preserve at a time. Count is written only after the last entry, so the
''' collection reports its full size only once the function has finished.
''' </summary>
Module IPv6_IPv6_Delete_Neighbors
    Public Function InitializeNetshInterfaceIPv6IPv6DeleteNeighborsData() As MyCommandItemCollection
        Dim DeleteNeighborsCollection_V1 As MyCommandItemCollection = New MyCommandItemCollection
        Dim AddCommand As MyCommandItem = New MyCommandItem
        Dim indeX_ As Integer = -1
        Dim syntaxposition_ As Integer = 6


        With DeleteNeighborsCollection_V1
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With
        indeX_ += 1
        syntaxposition_ += 1
        ReDim Preserve DeleteNeighborsCollection_V1.Item(indeX_)
        DeleteNeighborsCollection_V1.Item(indeX_) = InitializeNesthInterfaceNameSharedSwitchData()
        With DeleteNeighborsCollection_V1.Item(indeX_)
            .Index = indeX_
            .SyntaxPosition = syntaxposition_
            ' The Switch is overwritten after InitializeNesthInterfaceNameSharedSwitchData
            ' returns, so this collection emits interface= whatever that helper set.
            .Switch = "interface="
        End With

        ' Items built by InitializeMyCommandItem start from that helper's setup; only the help
        ' item below starts from New.
        AddCommand = InitializeMyCommandItem()
        With AddCommand
            indeX_ += 1
            syntaxposition_ += 1
            .Index = indeX_
            .DisplayName = "IPv6 Address"
            .Switch = "address="
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .AutoQuote = True
            .SyntaxPosition = syntaxposition_
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        ' The upper bound equals indeX_, 1 here, so the slot is exactly large enough for the item
        ' just built.
        ReDim Preserve DeleteNeighborsCollection_V1.Item(indeX_)
        DeleteNeighborsCollection_V1.Item(indeX_) = AddCommand

        AddCommand = InitializeMyCommandItem()
        With AddCommand
            indeX_ += 1
            syntaxposition_ += 1
            .Index = indeX_
            .DisplayName = "Sub-interface LUID"
            .Switch = "subinterface="
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .AutoQuote = True
            .SyntaxPosition = syntaxposition_
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        ReDim Preserve DeleteNeighborsCollection_V1.Item(indeX_)
        DeleteNeighborsCollection_V1.Item(indeX_) = AddCommand

        AddCommand = InitializeMyCommandItem()
        With AddCommand
            indeX_ += 1
            syntaxposition_ += 1
            .DisplayName = "store"
            .Switch = "store="
            .Index = indeX_
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            ' The combo entries take their slots from the IncrementComboIndex(False, False) calls
            ' that follow the IncrementComboIndex(True, True) call, so the order of these three
            ' calls fixes which slots Active and Persistent occupy.
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "Active", "active", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Persistent", "persistent", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = syntaxposition_
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        ReDim Preserve DeleteNeighborsCollection_V1.Item(indeX_)
        DeleteNeighborsCollection_V1.Item(indeX_) = AddCommand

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

        ReDim Preserve DeleteNeighborsCollection_V1.Item(indeX_)
        DeleteNeighborsCollection_V1.Item(indeX_) = AddCommand

        ' Last index 4 plus one gives Count 5, one for each slot added by the ReDim Preserve
        ' calls.
        DeleteNeighborsCollection_V1.Count = indeX_ + 1



        Return DeleteNeighborsCollection_V1

    End Function



End Module
