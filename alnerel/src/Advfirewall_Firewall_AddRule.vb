''' <summary>
''' Builds the option list for a firewall add-rule command line, returned as a
''' MyCommandItemCollection with one MyCommandItem per parameter. Each item holds a label, the
''' switch text that starts the parameter, a text box or combo box with fixed choices, a background
''' colour and a SyntaxPosition that orders it in the command. Items are appended one block at a
''' time with a shared running index and position, and a Help item always closes the list. Some
''' items carry dependency strings that name another item's switch and choice, so those items' texts
''' must stay in step.
''' </summary>
Module Advfirewall_Firewall_AddRule
    ''' <summary>
    ''' Returns a new collection on each call, so callers can change it without touching other
    ''' copies built by this function. The result holds 19 items at indexes 0 to 18, and Count is
    ''' set to match at the end.
    ''' </summary>
    Function InitializeAdvfirewallFirewallAddRuleData() As MyCommandItemCollection
        Dim item As New MyCommandItem
        Dim t As New MyCommandItemCollection

        ' False here and True on IsEndOfBranch mark the collection as a whole command branch
        ' rather than a single pick.
        t.ExtractDataOfSelectedItemOnly = False
        t.IsEndOfBranch = True 'determine if we can switch to other branches from this point
        t.CurrentlySelectedItemIndex = -1 'all item will not be selected
        ' Starts at -1 so that the first "itemIndex += 1" gives index 0. Item.Index and the array
        ' slot must always equal this value.
        Dim itemIndex As Integer = -1
        ' Starts at 4 and is raised before each item, so the first item, Name, gets SyntaxPosition
        ' 5 and Help gets 23. Every item block raises it once, which keeps the positions in the
        ' same order as the blocks.
        Dim sypos As Integer = 4

        '***
        item = InitializeMyCommandItem()
        ' Both counters move together in every block, including Help. Any new block must do the
        ' same, or indexes and syntax positions fall out of order.
        itemIndex += 1 : sypos += 1
        With item
            .Index = itemIndex
            .DisplayName = "Name"
            .Switch = "name="
            .InputControlType = InputControlTypeEnum.TextBox
            ' Name and the first three combo items (Direction, Action) are the only ones flagged
            ' IsRequired. The other parameters are left optional.
            .IsRequired = True
            ' AutoQuote is set on free-text items such as the rule name and on some combo items.
            ' Values that can hold spaces then get quoted. Items with only fixed one-word choices
            ' leave it unset.
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sypos
        End With
        ' Grows the item array by one slot while keeping the items already stored, then fills the
        ' new last slot. Each item is copied into a freshly resized array, so the order of blocks
        ' is the order of the array.
        ReDim Preserve t.Item(itemIndex)
        t.Item(itemIndex) = item
        '***
        item = InitializeMyCommandItem()
        itemIndex += 1 : sypos += 1
        With item
            .Index = itemIndex
            .DisplayName = "Direction"
            .Switch = "dir="
            .InputControlType = InputControlTypeEnum.ComboBox
            .IsRequired = True
            ' The bound 1 gives two slots, and Count is set to 2 by hand. Both must be raised
            ' together if a choice is added. Otherwise the extra entry lands beyond the array or
            ' is not counted.
            ReDim .ComboBoxItems.Item(1)
            .ComboBoxItems.Count = 2

            ' The (True, True) call comes before the entries. Each later (False, True) call
            ' supplies the slot that the next DisplayName or Switch goes into. The calls must stay
            ' in this exact order, with nothing else calling it in between, because the values
            ' come from successive calls.
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "In"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "in"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Out"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "out"

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sypos
        End With
        ReDim Preserve t.Item(itemIndex)
        t.Item(itemIndex) = item
        '***
        item = InitializeMyCommandItem()
        itemIndex += 1 : sypos += 1
        With item
            .Index = itemIndex
            .DisplayName = "Action"
            .Switch = "action="
            .InputControlType = InputControlTypeEnum.ComboBox
            .IsRequired = True
            ' Three choices: bound 2 and Count 3. The Bypass switch text here is what the Remote
            ' Computer Group dependency string refers to.
            ReDim .ComboBoxItems.Item(2)
            .ComboBoxItems.Count = 3

            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "allow"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Block"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "block"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Bypass"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "bypass"

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sypos
        End With
        ReDim Preserve t.Item(itemIndex)
        t.Item(itemIndex) = item
        '***
        item = InitializeMyCommandItem()
        itemIndex += 1 : sypos += 1
        With item
            .Index = itemIndex
            .DisplayName = "Program"
            .Switch = "program="
            .InputControlType = InputControlTypeEnum.TextBox
            ' Program is a text box that also offers a file-open browse dialog to fill in the
            ' path. It is quoted like the other free-text values.
            .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sypos
        End With
        ReDim Preserve t.Item(itemIndex)
        t.Item(itemIndex) = item
        '***
        item = InitializeMyCommandItem()
        itemIndex += 1 : sypos += 1
        With item
            .Index = itemIndex
            .DisplayName = "Service"
            .Switch = "service="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' A single "any" choice is pre-filled. Because AutoQuote is set, this combo box
            ' presumably also takes typed service names, but only "any" is listed.
            ReDim .ComboBoxItems.Item(0)
            .ComboBoxItems.Count = 1

            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"

            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sypos
        End With
        ReDim Preserve t.Item(itemIndex)
        t.Item(itemIndex) = item
        '***
        item = InitializeMyCommandItem()
        itemIndex += 1 : sypos += 1
        With item
            .Index = itemIndex
            .DisplayName = "Description"
            .Switch = "description="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sypos
        End With
        ReDim Preserve t.Item(itemIndex)
        t.Item(itemIndex) = item
        '***Enable
        item = InitializeMyCommandItem()
        itemIndex += 1 : sypos += 1
        With item
            .Index = itemIndex
            .DisplayName = "Enable"
            .Switch = "enable="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Reuses the shared yes/no choice list instead of building one here. Edge does the
            ' same further down.
            .ComboBoxItems = yesNoCombO_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sypos
        End With
        ReDim Preserve t.Item(itemIndex)
        t.Item(itemIndex) = item
        '***
        item = InitializeMyCommandItem()
        itemIndex += 1 : sypos += 1
        With item
            .Index = itemIndex
            .DisplayName = "Profile"
            .Switch = "profile="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Four slots for four choices, with the "any" entry placed first, in slot 0.
            ReDim .ComboBoxItems.Item(3)
            .ComboBoxItems.Count = 4

            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Domain"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "domain"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Private"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "private"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Public"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "public"

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sypos
        End With
        ReDim Preserve t.Item(itemIndex)
        t.Item(itemIndex) = item
        '***
        item = InitializeMyCommandItem()
        itemIndex += 1 : sypos += 1
        With item
            .Index = itemIndex
            .DisplayName = "Local IP Address"
            .Switch = "localip="
            .InputControlType = InputControlTypeEnum.ComboBox
            ReDim .ComboBoxItems.Item(0)
            .ComboBoxItems.Count = 1

            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"

            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sypos
        End With
        ReDim Preserve t.Item(itemIndex)
        t.Item(itemIndex) = item
        '***
        item = InitializeMyCommandItem()
        itemIndex += 1 : sypos += 1
        With item
            .Index = itemIndex
            .DisplayName = "Remote IP Address"
            .Switch = "remoteip="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Unlike the other blocks, these six choices use literal indexes 0 to 5 with
            ' DisplayName and Switch sharing each slot. The bound 5 and Count 6 must match the
            ' highest index written.
            ReDim .ComboBoxItems.Item(5)
            .ComboBoxItems.Count = 6

            ' Order in the list is the order shown: Any first, then the keyword targets.
            .ComboBoxItems.Item(0).DisplayName = "Any"
            .ComboBoxItems.Item(0).Switch = "any"
            .ComboBoxItems.Item(1).DisplayName = "Default Gateway"
            .ComboBoxItems.Item(1).Switch = "defaultgateway"
            .ComboBoxItems.Item(2).DisplayName = "DHCP"
            .ComboBoxItems.Item(2).Switch = "dhcp"
            .ComboBoxItems.Item(3).DisplayName = "DNS"
            .ComboBoxItems.Item(3).Switch = "dns"
            .ComboBoxItems.Item(4).DisplayName = "Local Subnet"
            .ComboBoxItems.Item(4).Switch = "localsubnet"
            .ComboBoxItems.Item(5).DisplayName = "WINS"
            .ComboBoxItems.Item(5).Switch = "wins"

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sypos
        End With
        ReDim Preserve t.Item(itemIndex)
        t.Item(itemIndex) = item
        '***
        item = InitializeMyCommandItem()
        itemIndex += 1 : sypos += 1
        With item
            .Index = itemIndex
            .DisplayName = "LocalPort"
            .Switch = "localport="
            ' Comma-separated entries. Each entry starts with a switch and value that appear
            ' elsewhere in this collection, here "protocol=" with the Protocol item's "tcp" and
            ' "udp" choices. Renaming those switch or choice texts requires changing this string
            ' too.
            .DependencyPolicies = "protocol=tcp^14~24,protocol=udp^14~24"
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Reserves 31 slots (0 to 30) up front, so entries can be added without resizing
            ' first. The true count is taken from the index afterwards and the array is trimmed to
            ' it.
            ReDim .ComboBoxItems.Item(30)

            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "RPC"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "rpc"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "RPC-EPMap"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "rpc-epmap"
            ' The value returned after the last pair becomes Count. For the three pairs here, that
            ' is the number of filled entries.
            .ComboBoxItems.Count = IncrementComboIndex(False, True)
            ' Shrinks the array to exactly Count slots while keeping the filled ones, so no empty
            ' reserved slots remain. If Count came out 0, the bound would be -1, which in VB.NET
            ' leaves an empty array rather than failing.
            ReDim Preserve .ComboBoxItems.Item(.ComboBoxItems.Count - 1)

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sypos
        End With
        ReDim Preserve t.Item(itemIndex)
        t.Item(itemIndex) = item
        '***
        item = InitializeMyCommandItem()
        itemIndex += 1 : sypos += 1
        With item
            .Index = itemIndex
            .DisplayName = "Remote Port"
            .Switch = "remoteport="
            .DependencyPolicies = "protocol=tcp^14~24,protocol=udp^14~24"
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Same reserve-then-trim pattern as LocalPort, with only the "any" choice filled. It
            ' carries the same protocol dependency.
            ReDim .ComboBoxItems.Item(30)

            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
            ' With one pair written, Count becomes the single filled entry, and the following
            ' ReDim keeps only that slot.
            .ComboBoxItems.Count = IncrementComboIndex(False, True)
            ReDim Preserve .ComboBoxItems.Item(.ComboBoxItems.Count - 1)

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sypos
        End With
        ReDim Preserve t.Item(itemIndex)
        t.Item(itemIndex) = item
        '***
        item = InitializeMyCommandItem()
        itemIndex += 1 : sypos += 1
        With item
            .Index = itemIndex
            .DisplayName = "Protocol"
            .Switch = "protocol="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Protocol's switch and its "tcp" and "udp" choice texts are the targets of the
            ' LocalPort and RemotePort dependency strings above.
            ReDim .ComboBoxItems.Item(30)

            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "ICMPv4"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "icmpv4"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "ICMPv6"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "icmpv6"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "TCP"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "tcp"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "UDP"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "udp"

            ' Count is read after the fifth pair, so the trim below keeps Any, ICMPv4, ICMPv6, TCP
            ' and UDP.
            .ComboBoxItems.Count = IncrementComboIndex(False, True)
            ReDim Preserve .ComboBoxItems.Item(.ComboBoxItems.Count - 1)

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sypos
        End With
        ReDim Preserve t.Item(itemIndex)
        t.Item(itemIndex) = item
        '***
        item = InitializeMyCommandItem()
        itemIndex += 1 : sypos += 1
        With item
            .Index = itemIndex
            .DisplayName = "Interface Type"
            .Switch = "interfacetype="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Reserve-then-trim again, ending with four choices.
            ReDim .ComboBoxItems.Item(30)

            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "LAN"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "lan"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "RAS"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "ras"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Wireless"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "wireless"

            .ComboBoxItems.Count = IncrementComboIndex(False, True)
            ReDim Preserve .ComboBoxItems.Item(.ComboBoxItems.Count - 1)

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sypos
        End With
        ReDim Preserve t.Item(itemIndex)
        t.Item(itemIndex) = item
        '***
        item = InitializeMyCommandItem()
        itemIndex += 1 : sypos += 1
        With item
            .Index = itemIndex
            .DisplayName = "Remote Computer Group (SDDL String)"
            .Switch = "rmtcomputergrp="
            ' The entry names the Action item's "action=" switch and its "bypass" choice. It must
            ' follow any change to those texts.
            .DependencyPolicies = "action=bypass^13~14"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sypos
        End With
        ReDim Preserve t.Item(itemIndex)
        t.Item(itemIndex) = item
        '***
        item = InitializeMyCommandItem()
        itemIndex += 1 : sypos += 1
        With item
            .Index = itemIndex
            .DisplayName = "Remote User Group (SDDL String)"
            .Switch = "rmtusrgrp="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sypos
        End With
        ReDim Preserve t.Item(itemIndex)
        t.Item(itemIndex) = item
        '*** Edge Traversal enabled only if direction is inbound
        item = InitializeMyCommandItem()
        itemIndex += 1 : sypos += 1
        With item
            .Index = itemIndex
            .DisplayName = "Edge"
            .Switch = "edge="
            ' References the Direction item's "dir=" switch with its "in" choice, in the same
            ' format as the port dependencies.
            .DependencyPolicies = "dir=in^14~24"
            .InputControlType = InputControlTypeEnum.ComboBox
            ' The same shared yes/no list as Enable. Edge has no choice list of its own.
            .ComboBoxItems = yesNoCombO_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sypos
        End With
        ReDim Preserve t.Item(itemIndex)
        t.Item(itemIndex) = item
        '***
        item = InitializeMyCommandItem()
        itemIndex += 1 : sypos += 1
        With item
            .Index = itemIndex
            .DisplayName = "Security"
            .Switch = "security="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Security has no "any" entry. The default is marked only in the display text of
            ' NotRequired, not by its position.
            ReDim .ComboBoxItems.Item(30)

            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Authenticate"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "authenticate"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "AuthenC"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "authenc"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "NotRequired (Default)"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "notrequired"

            ' After three pairs, the trim keeps Authenticate, AuthenC and NotRequired.
            .ComboBoxItems.Count = IncrementComboIndex(False, True)
            ReDim Preserve .ComboBoxItems.Item(.ComboBoxItems.Count - 1)

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sypos
        End With
        ReDim Preserve t.Item(itemIndex)
        t.Item(itemIndex) = item
        '***
        Dim help As New MyCommandItem
        ' Help still takes the next index and position, so it sits last both in the array and in
        ' syntax order.
        itemIndex += 1 : sypos += 1
        With help
            .Index = itemIndex
            .DisplayName = "Help"
            .Switch = "?"
            ' Help is the only item set to run on double-click. IsHelpItem and its own background
            ' colour set it apart from the parameter items.
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = sypos
        End With
        ReDim Preserve t.Item(itemIndex)
        ' The final resize leaves the array with itemIndex + 1 slots, matching the Count set next.
        t.Item(itemIndex) = help
        '**************
        t.Count = itemIndex + 1


        ' The collection comes back with no item selected, since CurrentlySelectedItemIndex is -1.
        Return t
    End Function

End Module
