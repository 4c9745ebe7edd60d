Module IPv6_IPv6_Add_6over4Tunnel
    ''' <summary>
    ''' Fills the 6over4Tunnel parameter node in place inside the shared
    ''' NetCommandsVirtualListviewTrEE_. The node is reached from top-level entry parentIndeX_
    ''' through sub-collection slots 8, 6, 1 and then 0. Every node along that path must already
    ''' exist and hold enough slots, or the indexing throws. That means this routine can only run
    ''' after the levels above it have been sized. Each value is written straight into the tree
    ''' through that path, not into a local collection.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPv6IPv6Add6over4TunnelData(ByVal parentIndeX_ As Integer) As alnerel.MyCommandItemCollection
        '########################################################################################################################
        '####################################################### :IPV6ADD: ######################################################
        '########################################################################################################################

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 4
        ' ReDim without Preserve replaces the item array with four fresh slots, 0 to 3, and drops
        ' anything stored there before. The Count of 4 set just above must stay equal to this
        ' upper bound plus one, so adding a parameter means raising both numbers.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
        ' The same three collection settings appear in every builder here. A
        ' CurrentlySelectedItemIndex of -1 is outside the slot range 0 to 3, so no item starts out
        ' selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "Netsh Interface IPv6 Add 6over4Tunnel"
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection
            ' Item 0 is the required interface field. Its SyntaxPosition of 7 starts the
            ' numbering, which runs 7, 8, 9, 10 in slot order. This is the same first position the
            ' appending builders below compute as 6 + 1.
            With .Item(0)
                .Index = 0
                .DisplayName = "Interface"
                .Switch = "interface="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                ' This is the only item in this node given a browse dialog type and a
                ' shared-values group. The local address field below is a plain required text box
                ' without either.
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .SharedValuesGroupIndex = 43
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With


            ' The second required field, at syntax position 8, directly after the interface.
            With .Item(1)
                .Index = 1
                .DisplayName = "Local IPv4 Address"
                .Switch = "localaddress="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With

            With .Item(2)
                .Index = 2
                .DisplayName = "Store"
                .Switch = "store="
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                ' Two combo slots, 0 and 1, with Count set to match. Each entry pairs the caption
                ' shown with the Switch text active or persistent that belongs with store=.
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                .ComboBoxItems.Item(0).DisplayName = "Until Next Boot (Active)"
                .ComboBoxItems.Item(0).Switch = "active"
                .ComboBoxItems.Item(1).DisplayName = "Persistent"
                .ComboBoxItems.Item(1).Switch = "persistent"
                ' Here SyntaxPosition is set after the option list, unlike the other items. The
                ' order does not matter because these are independent property assignments.
                .SyntaxPosition = 9
            End With

            ' The help item has no InputControlType or IsRequired. It is marked by IsHelpItem,
            ' carries the "?" switch, runs on double-click, and takes the last syntax position,
            ' 10.
            With .Item(3)
                .Index = 3
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 10
            End With
        End With
    End Function
End Module

Module IPv6_IPv6_Add_Address
    ''' <summary>
    ''' Builds the Add Address parameter list in a local collection and returns it to the caller. It
    ''' does not write into the tree. Items are appended one at a time: index starts at -1,
    ''' syntaxPos is reset to 6, and both are increased before each item is stored. So slots run 0
    ''' to 7 and syntax positions run 7 to 14.
    ''' </summary>
    Public Function initializeNetshInterfaceIPv6IPv6AddAddressData() As MyCommandItemCollection
        Dim item, ipvsix, _type, validLife, preferredLife, _store, skipAssource, help As MyCommandItem
        Dim collection As MyCommandItemCollection
        ' Starting at -1 means the first increment yields slot 0, and the final Count of index + 1
        ' equals the number of items appended.
        Dim index As Integer = -1
        Dim syntaxPos As Integer = 0
        With collection

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            item = Nothing

            ' The reset to 6 means the first increment gives position 7, the same start the
            ' fixed-layout builders in this file use.
            syntaxPos = 6
            index += 1
            syntaxPos += 1
            ' ReDim Preserve grows the array to upper bound index while keeping the items already
            ' stored. Every item follows the order increment, grow, assign, so the array's upper
            ' bound always equals index when an item is written.
            ReDim Preserve .Item(index)

            ' The interface item comes prebuilt from the shared builder. Only its Index,
            ' SyntaxPosition and Switch are set here; every other property keeps what
            ' InitializeNesthInterfaceNameSharedSwitchData returned.
            .Item(index) = InitializeNesthInterfaceNameSharedSwitchData()
            With .Item(index)
                .Index = index
                .SyntaxPosition = syntaxPos
                .Switch = "interface="
            End With

            ' Each further item starts from InitializeMyCommandItem and is filled field by field.
            ' It is stored only after the array has grown, so its Index always equals the slot it
            ' lands in: here slot 1, syntax position 8.
            ipvsix = InitializeMyCommandItem()
            index += 1
            syntaxPos += 1
            ipvsix.DisplayName = "IPv6 Address"
            ipvsix.Index = index
            ipvsix.InputControlType = InputControlTypeEnum.TextBox
            ipvsix.IsRequired = True
            ipvsix.ConcatenateTextValueToPrevText = True
            ipvsix.AutoQuote = True
            ipvsix.Switch = "address="
            ipvsix.SyntaxPosition = syntaxPos
            ipvsix.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(index)
            .Item(index) = ipvsix

            _type = InitializeMyCommandItem()
            index += 1
            syntaxPos += 1
            _type.Index = index
            _type.DisplayName = "Type"
            _type.Switch = "type="
            _type.InputControlType = InputControlTypeEnum.ComboBox
            ' Two combo slots, 0 and 1. The call IncrementComboIndex(True, True) comes before the
            ' option block. Each DisplayName and Switch assignment then takes its slot from
            ' IncrementComboIndex(False, True), so every value those calls return must stay within
            ' 0 to 1, or the array access fails.
            ReDim _type.ComboBoxItems.Item(1)
            _type.ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            _type.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Unicast Address (default)"
            _type.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "unicast"
            _type.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Anycast Address"
            _type.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "anycast"
            _type.ConcatenateTextValueToPrevText = True
            _type.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            _type.SyntaxPosition = syntaxPos
            ReDim Preserve .Item(index)
            .Item(index) = _type

            ' GROUP 2

            validLife = InitializeMyCommandItem()
            index += 1
            syntaxPos += 1
            validLife.Index = index
            validLife.DisplayName = "Valid Life time"
            validLife.Switch = "validlifetime="
            ' TextAndComboBox pairs free text with a single preset. The list has exactly one slot,
            ' 0, so every index IncrementComboIndex supplies for the Infinite caption and its
            ' switch must be 0.
            validLife.InputControlType = InputControlTypeEnum.TextAndComboBox
            ReDim validLife.ComboBoxItems.Item(0)
            validLife.ComboBoxItems.Count = 1
            IncrementComboIndex(True, True)
            validLife.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Infinite"
            validLife.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "infinite"
            validLife.ConcatenateTextValueToPrevText = True
            validLife.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            validLife.SyntaxPosition = syntaxPos
            ReDim Preserve .Item(index)
            .Item(index) = validLife

            ' Built the same way as the valid lifetime item, at slot 4 and syntax position 11,
            ' with its own one-entry Infinite list.
            preferredLife = InitializeMyCommandItem()
            index += 1
            syntaxPos += 1
            preferredLife.Index = index
            preferredLife.DisplayName = "Preferred Life time"
            preferredLife.Switch = "preferredlifetime="
            preferredLife.InputControlType = InputControlTypeEnum.TextAndComboBox
            ReDim preferredLife.ComboBoxItems.Item(0)
            preferredLife.ComboBoxItems.Count = 1
            IncrementComboIndex(True, True)
            preferredLife.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Infinite"
            preferredLife.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "infinite"
            preferredLife.ConcatenateTextValueToPrevText = True
            preferredLife.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            preferredLife.SyntaxPosition = syntaxPos
            ReDim Preserve .Item(index)
            .Item(index) = preferredLife

            ' Slot 5, syntax position 12. The list is sized to two slots like the Type list, so
            ' the same index range of 0 to 1 applies.
            _store = InitializeMyCommandItem()
            index += 1
            syntaxPos += 1
            _store.Index = index
            _store.DisplayName = "Store"
            _store.Switch = "store="
            _store.InputControlType = InputControlTypeEnum.ComboBox
            ReDim _store.ComboBoxItems.Item(1)
            _store.ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            _store.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Address will disappear on next boot"
            _store.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
            _store.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Address will be persistent (Default)"
            _store.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"
            _store.ConcatenateTextValueToPrevText = True
            _store.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            _store.SyntaxPosition = syntaxPos
            ReDim Preserve .Item(index)
            .Item(index) = _store

            ' Slot 6, syntax position 13. The two entries supply true and false as the switch
            ' text.
            skipAssource = InitializeMyCommandItem()
            index += 1
            syntaxPos += 1
            skipAssource.Index = index
            skipAssource.DisplayName = "skip as source"
            skipAssource.Switch = "skipassource="
            skipAssource.InputControlType = InputControlTypeEnum.ComboBox
            ReDim skipAssource.ComboBoxItems.Item(1)
            skipAssource.ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            skipAssource.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "True"
            skipAssource.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "true"
            skipAssource.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "False"
            skipAssource.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "false"
            skipAssource.ConcatenateTextValueToPrevText = True
            skipAssource.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            skipAssource.SyntaxPosition = syntaxPos
            ReDim Preserve .Item(index)
            .Item(index) = skipAssource

            ' The help item is appended last, at slot 7 and syntax position 14. It takes its
            ' number from the same counters as every other item, so any item inserted above moves
            ' it down automatically.
            With help
                index += 1
                syntaxPos += 1
                .Index = index
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = syntaxPos
            End With
            ReDim Preserve .Item(index)
            .Item(index) = help

            ' Count is set once from the final counter: 7 + 1 = 8 items, matching the array's
            ' upper bound of 7.
            .Count = index + 1
        End With
        Return collection
    End Function
End Module
Module IPv6_IPv6_Add_DNS
    ''' <summary>
    ''' Builds the Add DNS parameter list with the same append pattern as the Add Address builder
    ''' and returns it. It produces six items: two interface variants, address, index, validate and
    ''' help. Syntax positions run from 7 to 12.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPv6IPv6AddDNSData() As MyCommandItemCollection
        ' Here index is a MyCommandItem for the index= parameter, while the integer slot counter
        ' is _index. The two must not be mixed up when editing this function.
        Dim item, ipvsix, index, validate, help As MyCommandItem
        Dim collection As MyCommandItemCollection
        Dim _index As Integer = -1
        Dim syntaxPos As Integer = 0
        With collection

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            item = Nothing

            syntaxPos = 6
            _index += 1
            syntaxPos += 1
            ReDim Preserve .Item(_index)

            ' This is the first of two interface entries. It keeps whatever switch text the shared
            ' builder gives it and is tagged with the Windows Server 2003 OS key.
            .Item(_index) = InitializeNesthInterfaceNameSharedSwitchData()
            With .Item(_index)
                .Index = _index
                .SyntaxPosition = syntaxPos
                .UnSupportedOSString = osKeyStringS_.WindowsServer2003
            End With

            _index += 1
            syntaxPos += 1
            ReDim Preserve .Item(_index)

            ' The second interface entry sets "interface=" explicitly and carries the Windows
            ' Vista home editions key instead. Both variants take their own syntax positions, 7
            ' and 8, so every later item sits one position further on than in the Add Address
            ' list.
            .Item(_index) = InitializeNesthInterfaceNameSharedSwitchData()
            With .Item(_index)
                .Index = _index
                .SyntaxPosition = syntaxPos
                .Switch = "interface="
                .UnSupportedOSString = osKeyStringS_.WindowsVistaHomeEditions
            End With

            ' The required address text field, at slot 2 and syntax position 9.
            ipvsix = InitializeMyCommandItem()
            _index += 1
            syntaxPos += 1
            ipvsix.DisplayName = "IPv6 Address"
            ipvsix.Index = _index
            ipvsix.InputControlType = InputControlTypeEnum.TextBox
            ipvsix.IsRequired = True
            ipvsix.ConcatenateTextValueToPrevText = True
            ipvsix.AutoQuote = True
            ipvsix.Switch = "address="
            ipvsix.SyntaxPosition = syntaxPos
            ipvsix.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(_index)
            .Item(_index) = ipvsix

            ' An optional text field with no IsRequired flag, at slot 3 and syntax position 10.
            index = InitializeMyCommandItem()
            _index += 1
            syntaxPos += 1
            index.Index = _index
            index.DisplayName = "Index"
            index.Switch = "index="
            index.InputControlType = InputControlTypeEnum.TextBox
            index.ConcatenateTextValueToPrevText = True
            index.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            index.SyntaxPosition = syntaxPos
            ReDim Preserve .Item(_index)
            .Item(_index) = index

            validate = InitializeMyCommandItem()
            _index += 1
            syntaxPos += 1
            validate.Index = _index
            validate.DisplayName = "Validate"
            validate.Switch = "validate="
            validate.InputControlType = InputControlTypeEnum.ComboBox
            validate.AutoQuote = True
            ' Its options come from the shared yesNoCombO_ list, not from an IncrementComboIndex
            ' block, so no local sizing of ComboBoxItems is needed.
            validate.ComboBoxItems = yesNoCombO_
            validate.ConcatenateTextValueToPrevText = True
            validate.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            validate.SyntaxPosition = syntaxPos
            ReDim Preserve .Item(_index)
            .Item(_index) = validate

            ' Help again goes last, at slot 5 and syntax position 12.
            With help
                _index += 1
                syntaxPos += 1
                .Index = _index
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = syntaxPos
            End With
            ReDim Preserve .Item(_index)
            .Item(_index) = help

            ' Count is 5 + 1 = 6 items, matching the array's upper bound of 5.
            .Count = _index + 1
        End With
        Return collection
    End Function
End Module
Module IPv6_IPv6_Add_PrefixPolicy
    ''' <summary>
    ''' Fills the PrefixPolicy parameter node in place, at sub-collection slot 3 under the same
    ''' parent node whose slot 0 holds 6over4Tunnel. The same preconditions apply: the path through
    ''' parentIndeX_, 8, 6 and 1 must already exist, and slot 3 must be within that parent's array.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPv6IPv6AddPrefixPolicyData(ByVal parentIndeX_ As Integer) As alnerel.MyCommandItemCollection
        '########################################################################################################################
        '####################################################### :IPV6ADD: ######################################################
        '########################################################################################################################

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Count = 5
        ' Five fresh slots, 0 to 4, replace any previous items. The Count of 5 set just above must
        ' equal this upper bound plus one.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.IsEndOfBranch = True
        ' A value of -1 lies outside slots 0 to 4, so no parameter starts out selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.ParentName = "Netsh Interface IPv6 Add PrefixPolicy"
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection
            ' Three required text fields come first, at syntax positions 7, 8 and 9. They are
            ' followed by the store choice at 10 and help at 11.
            With .Item(0)
                .Index = 0
                .DisplayName = "Prefix"
                .Switch = "prefix="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With


            With .Item(1)
                .Index = 1
                .DisplayName = "Precedence"
                .Switch = "precedence="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With


            With .Item(2)
                .Index = 2
                .DisplayName = "Label"
                .Switch = "label="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With

            With .Item(3)
                .Index = 3
                .DisplayName = "Store"
                .Switch = "store="
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                ' Two combo slots with Count set to match, offering the same active and persistent
                ' pair as the 6over4Tunnel node.
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                .ComboBoxItems.Item(0).DisplayName = "Until Next Boot (Active)"
                .ComboBoxItems.Item(0).Switch = "active"
                .ComboBoxItems.Item(1).DisplayName = "Persistent"
                .ComboBoxItems.Item(1).Switch = "persistent"
                .SyntaxPosition = 10
            End With

            ' Help takes the last slot, 4, and the last syntax position, 11, so a new parameter
            ' belongs before it with both numbers shifted.
            With .Item(4)
                .Index = 4
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 11
            End With
        End With
    End Function
End Module
