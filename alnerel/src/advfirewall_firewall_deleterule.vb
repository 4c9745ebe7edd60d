''' <summary>
''' Builds the ordered list of input items for a firewall delete-rule command: a required rule name,
''' then direction, profile, program, service, local and remote addresses, local and remote ports,
''' protocol, and a final help item. Every option item starts from
''' Functions.InitializeMyCommandItem. It then gets its display text, switch text, input control and
''' any combo-box choices, and is appended to the returned collection by growing its Item array one
''' slot at a time. Two counters move in step, one giving array indexes from 0 and the other
''' SyntaxPosition values from 5, so the order of the blocks is also the order of the options in the
''' command text.
''' </summary>
Module Advfirewall_Firewall_DeleteRule

    ''' <summary>
    ''' Builds and returns a new collection on each call, so the item layout is the same every time
    ''' and callers get their own collection object.
    ''' </summary>
    Public Function InitializeAdvfirewallFirewallDeleteRuleData() As MyCommandItemCollection

        Dim objReturn As New MyCommandItemCollection

        ' These three flags describe the collection as a whole rather than any item. A
        ' CurrentlySelectedItemIndex of -1 is below every valid item index (items start at 0), so
        ' no item begins selected.
        objReturn.ExtractDataOfSelectedItemOnly = False
        objReturn.IsEndOfBranch = True
        objReturn.CurrentlySelectedItemIndex = -1

        Dim objCommandItem As New MyCommandItem
        ' Item index counter. It starts at -1 and is incremented before use, so the first item
        ' lands at index 0 and, after the last block, it holds the highest index used (10), from
        ' which Count is derived at the end.
        Dim intItemSyntaxPosIndex As Integer = -1
        ' Syntax position counter. It also starts below its first value and is incremented before
        ' use, so Name gets SyntaxPosition 5, Direction 6, and so on up to 15 for Help. This
        ' function assigns no position below 5.
        Dim intTotalSyntaxPosIndex As Integer = 4

        With objReturn

            '//Name
            objCommandItem = Functions.InitializeMyCommandItem
            ' Every block bumps both counters first and then fills fields, which keeps Index and
            ' SyntaxPosition exactly 5 apart through the whole list (0/5, 1/6 ... 10/15).
            ' Reassigning objCommandItem from InitializeMyCommandItem at the start of a block
            ' keeps the previous item's settings from leaking into the next one.
            intItemSyntaxPosIndex += 1
            intTotalSyntaxPosIndex += 1
            objCommandItem.Index = intItemSyntaxPosIndex
            objCommandItem.DisplayName = "Name"
            objCommandItem.Switch = "name="
            objCommandItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
            ' Name is the only item in this list marked IsRequired.
            objCommandItem.IsRequired = True
            ' AutoQuote is set here and on Program, Service and Local IP Address; the other option
            ' items keep whatever InitializeMyCommandItem gives them.
            objCommandItem.AutoQuote = True
            ' ConcatenateTextValueToPrevText is set on all ten option items but not on Help.
            objCommandItem.ConcatenateTextValueToPrevText = True
            ' All option items share this background colour; Help alone uses
            ' globalHelpItemBackgroundColoR_.
            objCommandItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            objCommandItem.SyntaxPosition = intTotalSyntaxPosIndex
            ' ReDim Preserve grows .Item to intItemSyntaxPosIndex + 1 slots and keeps the items
            ' already stored, and the next line fills the new last slot. Keeping this pair
            ' together and in this order leaves no empty slot in the array.
            ReDim Preserve .Item(intItemSyntaxPosIndex)
            .Item(intItemSyntaxPosIndex) = objCommandItem

            '//Direction
            objCommandItem = Functions.InitializeMyCommandItem
            intItemSyntaxPosIndex += 1
            intTotalSyntaxPosIndex += 1
            objCommandItem.Index = intItemSyntaxPosIndex
            objCommandItem.DisplayName = "Direction"
            objCommandItem.Switch = "dir="
            objCommandItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            ' The combo list is sized exactly: Item(1) gives slots 0 and 1, matching Count = 2 and
            ' the two choices written below. Adding a choice here means raising both numbers.
            ReDim objCommandItem.ComboBoxItems.Item(1)
            objCommandItem.ComboBoxItems.Count = 2

            ' After this (True, True) call, the slot for every DisplayName and Switch below comes
            ' from IncrementComboIndex(False, True) rather than a literal. The position of each
            ' choice therefore follows from the order of these lines, not from a number in the
            ' code.
            Declarations.IncrementComboIndex(True, True)

            ' The Switch values ('in', 'out') are the text that follows 'dir=' in the command;
            ' DisplayName is only the label shown for the choice.
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "In"
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "in"

            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Out"
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "out"

            objCommandItem.ConcatenateTextValueToPrevText = True
            objCommandItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            objCommandItem.SyntaxPosition = intTotalSyntaxPosIndex
            ReDim Preserve .Item(intItemSyntaxPosIndex)
            .Item(intItemSyntaxPosIndex) = objCommandItem

            '//profile
            objCommandItem = Functions.InitializeMyCommandItem
            intItemSyntaxPosIndex += 1
            intTotalSyntaxPosIndex += 1
            objCommandItem.Index = intItemSyntaxPosIndex
            objCommandItem.DisplayName = "Profile"
            objCommandItem.Switch = "profile="
            objCommandItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            ' Four slots (0 to 3) for the four profile choices. Count = 4 must match by hand,
            ' because this list is not trimmed afterwards the way the port and protocol lists are.
            ReDim objCommandItem.ComboBoxItems.Item(3)
            objCommandItem.ComboBoxItems.Count = 4

            Declarations.IncrementComboIndex(True, True)

            ' 'Any (default)' is written first, but nothing in this function selects it; the word
            ' default is part of the label only.
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Any (default)"
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "any"

            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Domain"
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "domain"

            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Private"
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "private"

            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Public"
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "public"

            objCommandItem.ConcatenateTextValueToPrevText = True
            objCommandItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            objCommandItem.SyntaxPosition = intTotalSyntaxPosIndex
            ReDim Preserve .Item(intItemSyntaxPosIndex)
            .Item(intItemSyntaxPosIndex) = objCommandItem


            '//program
            objCommandItem = Functions.InitializeMyCommandItem
            intItemSyntaxPosIndex += 1
            intTotalSyntaxPosIndex += 1
            objCommandItem.Index = intItemSyntaxPosIndex
            objCommandItem.DisplayName = "Program"
            objCommandItem.Switch = "program="
            objCommandItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
            ' Program pairs its TextBox input with a FileOpen browse dialog type and has no combo
            ' list.
            objCommandItem.BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileOpen
            objCommandItem.AutoQuote = True
            objCommandItem.ConcatenateTextValueToPrevText = True
            objCommandItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            objCommandItem.SyntaxPosition = intTotalSyntaxPosIndex
            ReDim Preserve .Item(intItemSyntaxPosIndex)
            .Item(intItemSyntaxPosIndex) = objCommandItem

            '//service
            objCommandItem = Functions.InitializeMyCommandItem
            intItemSyntaxPosIndex += 1
            intTotalSyntaxPosIndex += 1
            objCommandItem.Index = intItemSyntaxPosIndex
            objCommandItem.DisplayName = "Service"
            objCommandItem.Switch = "service="
            objCommandItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            ' Service and Local IP Address each hold a one-entry list ('Any'), sized with Item(0)
            ' and Count = 1.
            ReDim objCommandItem.ComboBoxItems.Item(0)
            objCommandItem.ComboBoxItems.Count = 1

            Declarations.IncrementComboIndex(True, True)

            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Any"
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "any"

            objCommandItem.AutoQuote = True
            objCommandItem.ConcatenateTextValueToPrevText = True
            objCommandItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            objCommandItem.SyntaxPosition = intTotalSyntaxPosIndex
            ReDim Preserve .Item(intItemSyntaxPosIndex)
            .Item(intItemSyntaxPosIndex) = objCommandItem

            '//local ip address
            objCommandItem = Functions.InitializeMyCommandItem
            intItemSyntaxPosIndex += 1
            intTotalSyntaxPosIndex += 1
            objCommandItem.Index = intItemSyntaxPosIndex
            objCommandItem.DisplayName = "Local IP Address"
            objCommandItem.Switch = "localip="
            objCommandItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            ReDim objCommandItem.ComboBoxItems.Item(0)
            objCommandItem.ComboBoxItems.Count = 1

            Declarations.IncrementComboIndex(True, True)
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Any"
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "any"

            objCommandItem.AutoQuote = True
            objCommandItem.ConcatenateTextValueToPrevText = True
            objCommandItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            objCommandItem.SyntaxPosition = intTotalSyntaxPosIndex
            ReDim Preserve .Item(intItemSyntaxPosIndex)
            .Item(intItemSyntaxPosIndex) = objCommandItem

            '//remote ip address
            objCommandItem = Functions.InitializeMyCommandItem
            intItemSyntaxPosIndex += 1
            intTotalSyntaxPosIndex += 1
            objCommandItem.Index = intItemSyntaxPosIndex
            objCommandItem.DisplayName = "Remote IP Address"
            objCommandItem.Switch = "remoteip="
            objCommandItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            ' Remote IP Address writes its six choices at literal indices 0 to 5 instead of using
            ' IncrementComboIndex. Item(5) and Count = 6 must therefore be kept in step by hand
            ' when a choice is added or removed.
            ReDim objCommandItem.ComboBoxItems.Item(5)
            objCommandItem.ComboBoxItems.Count = 6
            objCommandItem.ComboBoxItems.Item(0).DisplayName = "Any"
            objCommandItem.ComboBoxItems.Item(0).Switch = "any"
            objCommandItem.ComboBoxItems.Item(1).DisplayName = "Default Gateway"
            objCommandItem.ComboBoxItems.Item(1).Switch = "defaultgateway"
            objCommandItem.ComboBoxItems.Item(2).DisplayName = "DHCP"
            objCommandItem.ComboBoxItems.Item(2).Switch = "dhcp"
            objCommandItem.ComboBoxItems.Item(3).DisplayName = "DNS"
            objCommandItem.ComboBoxItems.Item(3).Switch = "dns"
            objCommandItem.ComboBoxItems.Item(4).DisplayName = "Local Subnet"
            objCommandItem.ComboBoxItems.Item(4).Switch = "localsubnet"
            objCommandItem.ComboBoxItems.Item(5).DisplayName = "WINS"
            objCommandItem.ComboBoxItems.Item(5).Switch = "wins"
            objCommandItem.ConcatenateTextValueToPrevText = True
            objCommandItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            objCommandItem.SyntaxPosition = intTotalSyntaxPosIndex
            ReDim Preserve .Item(intItemSyntaxPosIndex)
            .Item(intItemSyntaxPosIndex) = objCommandItem

            '//localport
            objCommandItem = Functions.InitializeMyCommandItem
            intItemSyntaxPosIndex += 1
            intTotalSyntaxPosIndex += 1
            objCommandItem.Index = intItemSyntaxPosIndex
            objCommandItem.DisplayName = "Local Port"
            objCommandItem.Switch = "localport="
            ' Both comma-separated entries begin with 'protocol=' followed by a Switch value of
            ' the Protocol item ('tcp' or 'udp'), so they must change if those switch strings do.
            ' Remote Port carries the identical string.
            objCommandItem.DependencyPolicies = "protocol=tcp^14~24,protocol=udp^14~24"
            objCommandItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            ' Port and protocol lists start with 31 slots (0 to 30), more than they fill, and are
            ' cut down once their entries are written.
            ReDim objCommandItem.ComboBoxItems.Item(30)

            Declarations.IncrementComboIndex(True, True)
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Any (default)"
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "any"
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "RPC"
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "rpc"
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "RPC-EPMap"
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "rpc-epmap"
            ' Count is taken from IncrementComboIndex after the last entry instead of being a
            ' fixed number as in the Direction and Profile lists.
            objCommandItem.ComboBoxItems.Count = Declarations.IncrementComboIndex(False, True)
            ' Shrinks the 31-slot array to 0 .. Count - 1 and keeps the entries already written.
            ' With a Count of 0 the upper bound would be -1, which VB accepts as an empty array.
            ReDim Preserve objCommandItem.ComboBoxItems.Item(0 To objCommandItem.ComboBoxItems.Count - 1)
            objCommandItem.ConcatenateTextValueToPrevText = True
            objCommandItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            objCommandItem.SyntaxPosition = intTotalSyntaxPosIndex
            ReDim Preserve .Item(intItemSyntaxPosIndex)
            .Item(intItemSyntaxPosIndex) = objCommandItem

            '//remoteport
            objCommandItem = Functions.InitializeMyCommandItem
            intItemSyntaxPosIndex += 1
            intTotalSyntaxPosIndex += 1
            objCommandItem.Index = intItemSyntaxPosIndex
            objCommandItem.DisplayName = "Remote Port"
            objCommandItem.Switch = "remoteport="
            objCommandItem.DependencyPolicies = "protocol=tcp^14~24,protocol=udp^14~24"
            objCommandItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            ReDim objCommandItem.ComboBoxItems.Item(30)

            ' Remote Port offers just 'Any (default)' but still uses the over-allocate-then-trim
            ' pattern, so its array ends as long as the entries written.
            Declarations.IncrementComboIndex(True, True)
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Any (default)"
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "any"

            objCommandItem.ComboBoxItems.Count = Declarations.IncrementComboIndex(False, True)
            ReDim Preserve objCommandItem.ComboBoxItems.Item(0 To objCommandItem.ComboBoxItems.Count - 1)
            objCommandItem.ConcatenateTextValueToPrevText = True
            objCommandItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            objCommandItem.SyntaxPosition = intTotalSyntaxPosIndex
            ReDim Preserve .Item(intItemSyntaxPosIndex)
            .Item(intItemSyntaxPosIndex) = objCommandItem

            '//protocol
            objCommandItem = Functions.InitializeMyCommandItem
            intItemSyntaxPosIndex += 1
            intTotalSyntaxPosIndex += 1
            objCommandItem.Index = intItemSyntaxPosIndex
            objCommandItem.DisplayName = "Protocol"
            objCommandItem.Switch = "protocol="
            objCommandItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            ' The 'tcp' and 'udp' Switch values set in this list are the ones the port items'
            ' DependencyPolicies name. Renaming them here breaks that link unless those strings
            ' change too.
            ReDim objCommandItem.ComboBoxItems.Item(30)

            Declarations.IncrementComboIndex(True, True)
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Any (default)"
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "any"
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "ICMPv4"
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "icmpv4"
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "ICMPv6"
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "icmpv6"
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "TCP"
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "tcp"
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "UDP"
            objCommandItem.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "udp"
            objCommandItem.ComboBoxItems.Count = Declarations.IncrementComboIndex(False, True)
            ReDim Preserve objCommandItem.ComboBoxItems.Item(0 To objCommandItem.ComboBoxItems.Count - 1)
            objCommandItem.ConcatenateTextValueToPrevText = True
            objCommandItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            objCommandItem.SyntaxPosition = intTotalSyntaxPosIndex
            ReDim Preserve .Item(intItemSyntaxPosIndex)
            .Item(intItemSyntaxPosIndex) = objCommandItem

            '//help
            Dim objHelpCommandItem As New MyCommandItem
            ' Help is created with New MyCommandItem, not InitializeMyCommandItem, so any field
            ' not set below keeps the type's default. It still takes the next Index (10) and
            ' SyntaxPosition (15) from the shared counters.
            intItemSyntaxPosIndex += 1
            intTotalSyntaxPosIndex += 1
            objHelpCommandItem.Index = intItemSyntaxPosIndex
            objHelpCommandItem.DisplayName = "Help"
            objHelpCommandItem.Switch = "?"
            ' ExecuteOnDBLClick and IsHelpItem are set on this item alone in the list. No input
            ' control type or combo list is given to it.
            objHelpCommandItem.ExecuteOnDBLClick = True
            objHelpCommandItem.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
            objHelpCommandItem.IsHelpItem = True
            objHelpCommandItem.SyntaxPosition = intTotalSyntaxPosIndex
            ReDim Preserve .Item(intItemSyntaxPosIndex)
            .Item(intItemSyntaxPosIndex) = objHelpCommandItem


            ' Count is the number of stored items: last index 10 + 1 = 11. It is a separate field
            ' from the array's length, so it is written once, after the final ReDim, and must be
            ' updated if blocks are added or removed.
            .Count = intItemSyntaxPosIndex + 1


        End With

        ' The collection holds items 0 to 10 in command order, with Help last.
        Return objReturn
    End Function

End Module
