''' <summary>
''' Builds the option rows for the connection-security add-rule command and returns them in one
''' MyCommandItemCollection. Each row starts from InitializeMyCommandItem and then gets its label,
''' switch text, input kind, choice list, dependency string and colour. It is stored in the
''' collection's Item array at the slot matching its Index. Two counters, itmIndex and syntaxIndex,
''' rise together once per row, so the order of the rows here fixes both the Index and the
''' SyntaxPosition of each one. Rows that only apply alongside another option name that option by
''' its switch text in DependencyPolicies, so those strings and the switches they name must stay in
''' step. The collection's Count is written only at the end, after the Help row.
''' </summary>
Module Advfirewall_ConSec_AddRule
    ''' <summary>
    ''' Builds the option list for the connection-security add-rule command: 84 options followed by
    ''' Help, each with its Index, SyntaxPosition, label, switch, input type and colour group. List
    ''' order is display order and Index order.
    ''' </summary>
    Public Function InitializeAdvfirewallConSecAddRuleData() As MyCommandItemCollection
        ' In Visual Basic the function name doubles as the return variable. The collection built
        ' in this With block is the value returned.
        InitializeAdvfirewallConSecAddRuleData = New MyCommandItemCollection
        ' Every member written with a leading dot from here to End With belongs to the new
        ' collection, which is the function's result. That covers the collection-level flags set
        ' next and the Item array that each row block grows. Members reached through aNewCmdItm,
        ' including aNewCmdItm.ComboBoxItems.Item, belong to the row being built instead. The two
        ' Item arrays are separate and are sized separately.
        With InitializeAdvfirewallConSecAddRuleData
            ' This flag and IsEndOfBranch are fixed values for the whole collection. No row block
            ' below reads or changes them, so adding, removing or reordering rows leaves them as
            ' set here.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies outside the 0-based Index range assigned below, so the list starts with no
            ' item selected.
            .CurrentlySelectedItemIndex = -1
            ' aNewCmdItm is the single working variable for all 84 option rows. Each block fills
            ' it and then stores it, and the next block reassigns it. Help at the end uses a
            ' separate variable, newCmdItm, declared just before it.
            Dim aNewCmdItm As New MyCommandItem
            ' Starts one below zero because each block raises it before use, so the first item
            ' gets Index 0 and lands in slot 0 of the Item array. Index and array slot stay equal
            ' throughout.
            Dim itmIndex As Integer = -1
            ' Starts at 4 and is raised before each item is stored, so SyntaxPosition always
            ' equals Index plus 5. Name sits at Index 0 and position 5. Help, at Index 84, gets
            ' position 89. Adding or removing an option shifts the position of every item after
            ' it.
            Dim syntaxIndex As Integer = 4
            ' The instance from New on the line above is replaced at once. Every block starts by
            ' reassigning aNewCmdItm from InitializeMyCommandItem, and the fields of that block
            ' are set on its result.
            aNewCmdItm = InitializeMyCommandItem()
            ' The two counters are raised at the very top of each block, before any field is set.
            ' That fixes the row's Index and SyntaxPosition first, and the block ends by storing
            ' the row in the slot it was numbered for. A new block that skips either increment
            ' would give its row the same numbers as the row before it.
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            ' Index comes from itmIndex, not from a typed number. A whole block can therefore be
            ' cut and pasted to a new place without editing numbers inside it, and its Index and
            ' slot follow the move.
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Name"
            ' Every top-level option in this list has a switch ending in an equals sign, and
            ' Help's "/?" is the one switch with neither an equals sign nor a colon.
            aNewCmdItm.Switch = "name="
            ' Name takes free text through a TextBox, so this block has no ComboBoxItems list to
            ' size or fill.
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            ' Name, End Point 1, End Point 2 and Action are the only items marked IsRequired.
            ' Every later item is optional.
            aNewCmdItm.IsRequired = True
            ' AutoQuote is set only on Name and Description. The other free-text items, such as
            ' PSK, CA names and certificate names, leave it at the value from
            ' InitializeMyCommandItem.
            aNewCmdItm.AutoQuote = True
            ' Every option block ends with the same three fields, ConcatenateTextValueToPrevText,
            ' PermanentBgColor and SyntaxPosition, followed by the grow-and-store pair. A new
            ' block should copy that whole tail so the row is complete before it is stored.
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            ' Colour group 1 covers the general options through Interface Type and again from QM
            ' PFS on. Group 2 covers the Authentication 1 items and group 4 the Authentication 2
            ' items; group 3 is not used in this list.
            aNewCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' For Name this writes 5. The value was settled by the increment at the top of the
            ' block, so setting it late in the block does not change it.
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ' Grows the Item array to itmIndex + 1 slots. Preserve keeps the items stored by the
            ' earlier blocks, which a plain ReDim would clear.
            ReDim Preserve .Item(itmIndex)
            ' The slot at itmIndex is the one the ReDim Preserve just above created, so Item(0)
            ' holds Name. The next block can reach Item(1) only after growing the array again.
            ' Each ReDim Preserve builds a new array one slot longer and carries the earlier rows
            ' into it, and this happens once per row.
            .Item(itmIndex) = aNewCmdItm

            ' End Point 1 gets Index 1 and SyntaxPosition 6. The block follows the same sequence
            ' as Name: a fresh row, both counters raised, fields set, the array grown, the row
            ' stored.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            ' End Point 1 is the second of the four rows marked IsRequired. Like the other
            ' endpoint row, its list has no entry labelled "(default)".
            aNewCmdItm.DisplayName = "End Point 1"
            aNewCmdItm.Switch = "endpoint1="
            ' The endpoint lists offer six fixed keywords. The input type is ComboBox here, not
            ' the ComboBoxUserInputFree used on Name.
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            aNewCmdItm.IsRequired = True
            ' ReDim with upper bound 5 gives six slots, 0 to 5, and Count has to be that bound
            ' plus one. Without Preserve, anything already in ComboBoxItems.Item is dropped here.
            ReDim aNewCmdItm.ComboBoxItems.Item(5)
            ' Count is set by hand and is not derived from the array. Adding or removing an entry
            ' below means changing both the ReDim bound and this number.
            aNewCmdItm.ComboBoxItems.Count = 6
            ' Slots 0 to 5 are written here with literal numbers, unlike the later lists that take
            ' their slot through IncrementComboIndex. Any literal above 5 would fall outside the
            ' array just sized and raise an index-out-of-range error when this runs.
            aNewCmdItm.ComboBoxItems.Item(0).DisplayName = "Any"
            ' Each entry pairs a spaced, capitalised label with a lower-case Switch value written
            ' without spaces, for example "Default Gateway" with "defaultgateway". The Switch
            ' column carries the option text, and the label is only what the list shows.
            aNewCmdItm.ComboBoxItems.Item(0).Switch = "any"
            aNewCmdItm.ComboBoxItems.Item(1).DisplayName = "Default Gateway"
            aNewCmdItm.ComboBoxItems.Item(1).Switch = "defaultgateway"
            aNewCmdItm.ComboBoxItems.Item(2).DisplayName = "DHCP"
            aNewCmdItm.ComboBoxItems.Item(2).Switch = "dhcp"
            aNewCmdItm.ComboBoxItems.Item(3).DisplayName = "DNS"
            aNewCmdItm.ComboBoxItems.Item(3).Switch = "dns"
            aNewCmdItm.ComboBoxItems.Item(4).DisplayName = "Local Subnet"
            aNewCmdItm.ComboBoxItems.Item(4).Switch = "localsubnet"
            aNewCmdItm.ComboBoxItems.Item(5).DisplayName = "WINS"
            aNewCmdItm.ComboBoxItems.Item(5).Switch = "wins"
            ' From here on this block matches Name's tail: colour group 1 and SyntaxPosition 6,
            ' stored at Item(1).
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            ' After this store the Item array has two slots, 0 and 1, holding Name and End Point
            ' 1.
            .Item(itmIndex) = aNewCmdItm

            ' End Point 2 gets Index 2 and SyntaxPosition 7. It is the third required row and is
            ' built the same way as End Point 1, with literal slot numbers.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "End Point 2"
            aNewCmdItm.Switch = "endpoint2="
            ' Same six labels and Switch values as End Point 1. The two lists are built
            ' separately, so a change to one has to be repeated in the other.
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            aNewCmdItm.IsRequired = True
            ' Sized exactly like End Point 1's list, with upper bound 5 and Count 6, because the
            ' same six entries follow in the same slots.
            ReDim aNewCmdItm.ComboBoxItems.Item(5)
            aNewCmdItm.ComboBoxItems.Count = 6
            aNewCmdItm.ComboBoxItems.Item(0).DisplayName = "Any"
            aNewCmdItm.ComboBoxItems.Item(0).Switch = "any"
            aNewCmdItm.ComboBoxItems.Item(1).DisplayName = "Default Gateway"
            aNewCmdItm.ComboBoxItems.Item(1).Switch = "defaultgateway"
            aNewCmdItm.ComboBoxItems.Item(2).DisplayName = "DHCP"
            aNewCmdItm.ComboBoxItems.Item(2).Switch = "dhcp"
            aNewCmdItm.ComboBoxItems.Item(3).DisplayName = "DNS"
            aNewCmdItm.ComboBoxItems.Item(3).Switch = "dns"
            aNewCmdItm.ComboBoxItems.Item(4).DisplayName = "Local Subnet"
            aNewCmdItm.ComboBoxItems.Item(4).Switch = "localsubnet"
            aNewCmdItm.ComboBoxItems.Item(5).DisplayName = "WINS"
            aNewCmdItm.ComboBoxItems.Item(5).Switch = "wins"
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            ' After this store the Item array holds three rows, Index 0 to 2.
            .Item(itmIndex) = aNewCmdItm

            ' Action gets Index 3 and SyntaxPosition 8. It is the last of the four rows marked
            ' IsRequired, so all required rows come before every optional one, at Index 0 to 3.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Action"
            aNewCmdItm.Switch = "action="
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            aNewCmdItm.IsRequired = True
            ' Five entries, upper bound 4. The Switch values join the two directions without
            ' separators, as in "requireinrequestout".
            ReDim aNewCmdItm.ComboBoxItems.Item(4)
            aNewCmdItm.ComboBoxItems.Count = 5
            ' Only the first entry names no directions. Each of the other four labels names an
            ' inbound mode and then an outbound mode, separated by " - ", and its Switch value
            ' joins the same words in the same order.
            aNewCmdItm.ComboBoxItems.Item(0).DisplayName = "No Authentication"
            aNewCmdItm.ComboBoxItems.Item(0).Switch = "noauthentication"
            aNewCmdItm.ComboBoxItems.Item(1).DisplayName = "Request in - Request out"
            aNewCmdItm.ComboBoxItems.Item(1).Switch = "requestinrequestout"
            aNewCmdItm.ComboBoxItems.Item(2).DisplayName = "Require in - Request out"
            aNewCmdItm.ComboBoxItems.Item(2).Switch = "requireinrequestout"
            aNewCmdItm.ComboBoxItems.Item(3).DisplayName = "Require in - Require out"
            aNewCmdItm.ComboBoxItems.Item(3).Switch = "requireinrequireout"
            aNewCmdItm.ComboBoxItems.Item(4).DisplayName = "Require in - Clear out"
            aNewCmdItm.ComboBoxItems.Item(4).Switch = "requireinclearout"
            ' Action, like the endpoint rows, fills its list by literal slot numbers 0 to 4. The
            ' IncrementComboIndex style used from Profile onward does not appear here.
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Description gets Index 4 and SyntaxPosition 9. It is the first optional row, and
            ' IsRequired is not set in this block.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Description"
            aNewCmdItm.Switch = "description="
            ' A TextBox row like Name, so there is no list to size. The AutoQuote flag is the only
            ' thing that sets these two apart from the other free-text rows.
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            ' Description is optional free text, auto-quoted like Name.
            aNewCmdItm.AutoQuote = True
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Mode gets Index 5 and SyntaxPosition 10. The local and remote tunnel endpoint rows
            ' at Index 9 and 10 name it in their policies.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Mode"
            aNewCmdItm.Switch = "mode="
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            ' Mode's Switch values "transport" and "tunnel" are the values the two tunnel endpoint
            ' policies below look for. Keep the spelling in both places the same.
            ReDim aNewCmdItm.ComboBoxItems.Item(1)
            aNewCmdItm.ComboBoxItems.Count = 2
            ' The "(default)" mark on Transport exists only in the label text. The Switch value
            ' the tunnel endpoint policies compare against is the bare "transport".
            aNewCmdItm.ComboBoxItems.Item(0).DisplayName = "Transport (default)"
            aNewCmdItm.ComboBoxItems.Item(0).Switch = "transport"
            aNewCmdItm.ComboBoxItems.Item(1).DisplayName = "Tunnel"
            aNewCmdItm.ComboBoxItems.Item(1).Switch = "tunnel"
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Enable gets Index 6 and SyntaxPosition 11. There is no ReDim or Count here because
            ' the whole ComboBoxItems value is replaced by yesNoCombO_ in one assignment.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Enable"
            aNewCmdItm.Switch = "enable="
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            ' Enable uses the yesNoCombO_ list instead of building its own. The three health cert
            ' items later use the same list.
            aNewCmdItm.ComboBoxItems = yesNoCombO_
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Profile gets Index 7 and SyntaxPosition 12. It is the first list in this function
            ' filled through IncrementComboIndex instead of literal slot numbers.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Profile"
            aNewCmdItm.Switch = "profile="
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            ' Four slots, 0 to 3, for Any, Domain, Private and Public. Count 4 matches.
            ReDim aNewCmdItm.ComboBoxItems.Item(3)
            aNewCmdItm.ComboBoxItems.Count = 4
            ' IncrementComboIndex(True, True) runs once before the first entry. The four
            ' DisplayName/Switch pairs below fill the four slots made by ReDim Item(3), so both
            ' IncrementComboIndex(, True) calls of one pair have to land on the same slot. Keep
            ' each pair together and in this order, and add no other IncrementComboIndex call
            ' between them.
            IncrementComboIndex(True, True)
            ' The label carries "(default)", but the Switch value is the plain "any". The mark
            ' lives only in the text shown.
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "Any (default)"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "any"
            ' Each DisplayName line is followed at once by the Switch line for the same entry.
            ' Swapping lines between pairs would put a label and a Switch value from different
            ' entries into one slot.
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "Domain"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "domain"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "Private"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "private"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "Public"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "public"
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Type gets Index 8 and SyntaxPosition 13.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Type"
            aNewCmdItm.Switch = "type="
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            ' Two slots, upper bound 1. The "(default)" mark sits on Static, the second entry, not
            ' on the first.
            ReDim aNewCmdItm.ComboBoxItems.Item(1)
            aNewCmdItm.ComboBoxItems.Count = 2
            ' The same leading IncrementComboIndex(True, True) call comes before the two pairs of
            ' this list, as it does before every list filled through IncrementComboIndex. With
            ' upper bound 1, a third pair would reach past the array sized above.
            IncrementComboIndex(True, True)
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "Dynamic"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "dynamic"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "Static (default)"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "static"
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' The local tunnel endpoint gets Index 9 and SyntaxPosition 14. Its policy names Mode,
            ' which sits four rows earlier at Index 5.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Local Tunnel Endpoint IP Address"
            aNewCmdItm.Switch = "localtunnelendpoint="
            ' The policy names the Mode item by its switch "mode=" and by the Switch values
            ' "tunnel" and "transport" from Mode's list above. Renaming either value in Mode
            ' without changing this string breaks the link. The text after each ^ is kept exactly
            ' as the policy parser expects it.
            aNewCmdItm.DependencyPolicies = "mode=tunnel^13~14,mode=transport^14~24"
            ' Free input, so any endpoint address text is accepted as typed. Only the dependency
            ' on Mode governs when it applies.
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            ' Apart from the dependency string, this row is a plain group 1 TextBox like
            ' Description, but without AutoQuote.
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' The remote tunnel endpoint gets Index 10 and SyntaxPosition 15. It sits right after
            ' its local counterpart, and both come after the Mode row they depend on.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Remote Tunnel Endpoint IP Address"
            aNewCmdItm.Switch = "remotetunnelendpoint="
            ' Same string as the local tunnel endpoint above. It has to stay identical there for
            ' both endpoints to follow Mode alike, so edit the two together.
            aNewCmdItm.DependencyPolicies = "mode=tunnel^13~14,mode=transport^14~24"
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Port 1 gets Index 11 and SyntaxPosition 16. Its policy names the Protocol row, which
            ' comes two rows later at Index 13.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Port 1"
            aNewCmdItm.Switch = "port1="
            ' Refers to the Protocol item by its switch "protocol=" and its Switch values "tcp"
            ' and "udp". Protocol is added further down, so the reference goes by switch text, not
            ' by list order. Port 2 carries the same string.
            aNewCmdItm.DependencyPolicies = "protocol=tcp^14~24,protocol=udp^14~24"
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            ' Upper bound 0 gives a single slot, so "any" is the only listed value. Count 1
            ' matches.
            ReDim aNewCmdItm.ComboBoxItems.Item(0)
            aNewCmdItm.ComboBoxItems.Count = 1
            ' Even a one-entry list goes through the leading IncrementComboIndex(True, True) call
            ' and one label/Switch pair. Adding entries later means raising the ReDim bound and
            ' Count to match and appending pairs after this one.
            IncrementComboIndex(True, True)
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "Any (default)"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "any"
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Port 2 gets Index 12 and SyntaxPosition 17, right after Port 1 and still ahead of
            ' Protocol.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Port 2"
            aNewCmdItm.Switch = "port2="
            ' Identical to the Port 1 policy. Both follow the tcp and udp entries of Protocol, so
            ' a change to one belongs in both.
            aNewCmdItm.DependencyPolicies = "protocol=tcp^14~24,protocol=udp^14~24"
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            ' One slot, as for Port 1.
            ReDim aNewCmdItm.ComboBoxItems.Item(0)
            aNewCmdItm.ComboBoxItems.Count = 1
            ' The same one-pair fill as Port 1, so the entry here is "Any (default)" with Switch
            ' value "any".
            IncrementComboIndex(True, True)
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "Any (default)"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "any"
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Protocol gets Index 13 and SyntaxPosition 18. Both Port rows that name it in their
            ' policies sit before it in the list.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Protocol"
            aNewCmdItm.Switch = "protocol="
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            ' Protocol's Switch values "tcp" and "udp" are named in the Port 1 and Port 2 policies
            ' above. Renaming them here requires editing those strings. Five entries, upper bound
            ' 4.
            ReDim aNewCmdItm.ComboBoxItems.Item(4)
            aNewCmdItm.ComboBoxItems.Count = 5
            IncrementComboIndex(True, True)
            ' Five pairs fill the five slots sized above, in the order written from Any to UDP.
            ' Any carries the "(default)" mark in its label only.
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "Any (default)"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "any"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "ICMPv4"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "icmpv4"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "ICMPv6"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "icmpv6"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "TCP"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "tcp"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "UDP"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "udp"
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Interface Type gets Index 14 and SyntaxPosition 19. It is the last row of the first
            ' stretch in colour group 1, and the next row switches to group 2.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Interface Type"
            aNewCmdItm.Switch = "interfacetype="
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            ' Four slots, upper bound 3, for Any, RAS, LAN and Wireless.
            ReDim aNewCmdItm.ComboBoxItems.Item(3)
            aNewCmdItm.ComboBoxItems.Count = 4
            IncrementComboIndex(True, True)
            ' Four pairs for four slots, with the "(default)" mark on Any as in Profile and
            ' Protocol.
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "Any (default)"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "any"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "RAS"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "ras"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "LAN"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "lan"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "Wireless"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "wireless"
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Authentication 1 gets Index 15 and SyntaxPosition 20. It is the first of 36 rows,
            ' Index 15 to 50, that take colour group 2.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Authentication 1"
            aNewCmdItm.Switch = "auth1="
            ' The colour changes to group 2 here and stays there through Authentication 1
            ' ECDSAP384 Health Cert.
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            ' Seven entries, upper bound 6. Count 7 matches.
            ReDim aNewCmdItm.ComboBoxItems.Item(6)
            aNewCmdItm.ComboBoxItems.Count = 7
            IncrementComboIndex(True, True)
            ' Seven pairs for the seven slots sized above, in the order written. No entry in this
            ' list carries a "(default)" mark.
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "Anonymous"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "anonymous"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "Computer Cert"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "computercert"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "Computer Kerberos"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "computerkerb"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "Computer Cert ECDSAP 256"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "computercertecdsap256"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "Computer Cert ECDSAP 384"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "computercertecdsap384"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "Computer NTLM"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "computerntlm"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "Computer PSK"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "computerpsk"
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Authentication 1 PSK gets Index 16 and SyntaxPosition 21. Authentication 2 further
            ' down has no matching PSK row.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Authentication 1 PSK"
            aNewCmdItm.Switch = "auth1psk="
            ' The PSK value is free text and is not auto-quoted, unlike Name and Description.
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' The Authentication 1 kerb proxy name gets Index 17 and SyntaxPosition 22. It is a
            ' free-text row with no dependency and no list.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Authentication 1 kerb proxy fully-qualified DNS name"
            aNewCmdItm.Switch = "auth1kerbproxyfqdn="
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' The Authentication 1 CA name gets Index 18 and SyntaxPosition 23. Its nine dependent
            ' rows follow directly at Index 19 to 27.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Authentication 1 CA name"
            ' The nine items after this one name this switch text, "auth1ca=", in their
            ' DependencyPolicies. Renaming it here means editing all nine strings.
            aNewCmdItm.Switch = "auth1ca="
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' The first certificate mapping row gets Index 19 and SyntaxPosition 24. This row, the
            ' CA name above it and the Health Cert row after its sub-options make up the first of
            ' three 11-row runs under Authentication 1.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate mapping"
            ' The switch text "certmapping:" recurs under each of the six CA name items, and the
            ' same holds for every sub-option switch. Switch alone cannot tell these items apart;
            ' only Index and DependencyPolicies can.
            aNewCmdItm.Switch = "certmapping:"
            ' This item and the eight after it all carry "auth1ca=^1~2". That ties them to the
            ' Authentication 1 CA name item just above by its switch text. Their switches end in a
            ' colon instead of an equals sign.
            aNewCmdItm.DependencyPolicies = "auth1ca=^1~2"
            ' Indentation 1 shows this item under the CA name item in the list view. The
            ' indentation and the dependency together mark the nine certificate sub-options as
            ' belonging to "auth1ca=".
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            ' No ReDim or Count is set before this list is filled. Each SetComboBoxData call
            ' passes a label, a Switch value and the slot from IncrementComboIndex, after the same
            ' IncrementComboIndex(True, True) call used for the sized lists.
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Yes", "yes", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "No", "no", IncrementComboIndex)
            ' From here on this sub-option ends like any top-level row: concatenation flag, group
            ' 2 colour, and SyntaxPosition 24.
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Exclude CA name gets Index 20. It is a Yes/No list built with its own
            ' SetComboBoxData calls instead of the shared yesNoCombO_ value that Enable uses.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "exclude CA name"
            aNewCmdItm.Switch = "excludecaname:"
            aNewCmdItm.DependencyPolicies = "auth1ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Yes", "yes", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "No", "no", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' CA type gets Index 21. It has two entries, Root then Intermediate, in the order of
            ' the SetComboBoxData calls.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "CA type"
            aNewCmdItm.Switch = "catype:"
            aNewCmdItm.DependencyPolicies = "auth1ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Root", "root", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Intermediate", "intermediate", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate hash gets Index 22 and SyntaxPosition 27. It keeps the same dependency
            ' and indentation as its siblings even though it takes free text.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            ' Hash, EKU and name take free text. The other sub-options offer fixed lists.
            aNewCmdItm.DisplayName = "certificate hash"
            aNewCmdItm.Switch = "certhash:"
            aNewCmdItm.DependencyPolicies = "auth1ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Follow renewal gets Index 23. It is a Yes/No list built the same way as certificate
            ' mapping.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "follow renewal"
            aNewCmdItm.Switch = "followrenewal:"
            aNewCmdItm.DependencyPolicies = "auth1ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Yes", "yes", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "No", "no", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate EKU gets Index 24 and takes free text.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate EKU"
            aNewCmdItm.Switch = "certeku:"
            aNewCmdItm.DependencyPolicies = "auth1ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate name gets Index 25 and takes free text.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate name"
            aNewCmdItm.Switch = "certname:"
            aNewCmdItm.DependencyPolicies = "auth1ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate name type gets Index 26 and SyntaxPosition 31.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate name type"
            aNewCmdItm.Switch = "certnametype:"
            aNewCmdItm.DependencyPolicies = "auth1ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            ' Six name types, one SetComboBoxData call each, in the order shown.
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectAltDNS", "subjectaltdns", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectAltEmail", "subjectaltemail", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectCN", "subjectcn", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectOU", "subjectou", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectO", "subjecto", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectDC", "subjectdc", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate criteria type gets Index 27 and SyntaxPosition 32. It is the last row
            ' tied to "auth1ca=".
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate criteria type"
            aNewCmdItm.Switch = "certcriteriatype:"
            aNewCmdItm.DependencyPolicies = "auth1ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            ' Three criteria types. As with the other unsized lists, no Count is set on this
            ' line's list.
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Selection", "selection", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Validation", "validation", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Both", "both", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Authentication 1 Health Cert gets Index 28 and SyntaxPosition 33. It has no
            ' dependency and no indentation, so it lists at the same level as the CA name rows and
            ' closes the first 11-row run.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Authentication 1 Health Cert"
            aNewCmdItm.Switch = "auth1healthcert="
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            ' Same yesNoCombO_ list as Enable.
            aNewCmdItm.ComboBoxItems = yesNoCombO_
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' The Authentication 1 ECDSAP256 CA name gets Index 29 and SyntaxPosition 34. Its nine
            ' dependent rows take Index 30 to 38.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Authentication 1 ECDSAP256 CA name"
            ' The switch "auth1ecdsap256ca=" is the key named by the nine sub-options that follow.
            ' Keep it and their DependencyPolicies strings in step.
            aNewCmdItm.Switch = "auth1ecdsap256ca="
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' This row has Index 30, against Index 19 for the first certificate mapping row. The
            ' copies are 11 rows apart because each run is a CA name row, nine sub-options and a
            ' Health Cert row.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate mapping"
            aNewCmdItm.Switch = "certmapping:"
            ' Second copy of the nine sub-options, tied to "auth1ecdsap256ca=" through the
            ' dependency. Its switches, labels and colour match the first copy, so only this
            ' string and Index set it apart.
            aNewCmdItm.DependencyPolicies = "auth1ecdsap256ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Yes", "yes", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "No", "no", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Exclude CA name for this copy gets Index 31, eleven rows after its twin at Index 20.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "exclude CA name"
            aNewCmdItm.Switch = "excludecaname:"
            aNewCmdItm.DependencyPolicies = "auth1ecdsap256ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Yes", "yes", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "No", "no", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' CA type gets Index 32, with the same two entries as the first copy.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "CA type"
            aNewCmdItm.Switch = "catype:"
            aNewCmdItm.DependencyPolicies = "auth1ecdsap256ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Root", "root", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Intermediate", "intermediate", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate hash gets Index 33 and takes free text.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate hash"
            aNewCmdItm.Switch = "certhash:"
            aNewCmdItm.DependencyPolicies = "auth1ecdsap256ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Follow renewal gets Index 34, with its own Yes/No pair.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "follow renewal"
            aNewCmdItm.Switch = "followrenewal:"
            aNewCmdItm.DependencyPolicies = "auth1ecdsap256ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Yes", "yes", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "No", "no", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate EKU gets Index 35 and takes free text.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate EKU"
            aNewCmdItm.Switch = "certeku:"
            aNewCmdItm.DependencyPolicies = "auth1ecdsap256ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate name gets Index 36 and takes free text.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate name"
            aNewCmdItm.Switch = "certname:"
            aNewCmdItm.DependencyPolicies = "auth1ecdsap256ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate name type gets Index 37. Its six SetComboBoxData calls run in the same
            ' order as in the "auth1ca=" copy.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate name type"
            aNewCmdItm.Switch = "certnametype:"
            aNewCmdItm.DependencyPolicies = "auth1ecdsap256ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectAltDNS", "subjectaltdns", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectAltEmail", "subjectaltemail", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectCN", "subjectcn", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectOU", "subjectou", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectO", "subjecto", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectDC", "subjectdc", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate criteria type gets Index 38 and SyntaxPosition 43. It is the last row
            ' tied to "auth1ecdsap256ca=".
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate criteria type"
            aNewCmdItm.Switch = "certcriteriatype:"
            aNewCmdItm.DependencyPolicies = "auth1ecdsap256ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Selection", "selection", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Validation", "validation", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Both", "both", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' The ECDSAP256 Health Cert gets Index 39 and SyntaxPosition 44. It reuses yesNoCombO_
            ' like Enable and the first Health Cert row, and it closes the second 11-row run.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Authentication 1 ECDSAP256 Health Cert"
            aNewCmdItm.Switch = "auth1ecdsap256healthcert="
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            aNewCmdItm.ComboBoxItems = yesNoCombO_
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' The Authentication 1 ECDSAP384 CA name gets Index 40 and SyntaxPosition 45. Its
            ' dependent rows take Index 41 to 49.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Authentication 1 ECDSAP384 CA name"
            ' The switch "auth1ecdsap384ca=" is the key named by the nine sub-options that follow.
            ' A change here has to reach all nine.
            aNewCmdItm.Switch = "auth1ecdsap384ca="
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate mapping for this copy gets Index 41 and SyntaxPosition 46.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate mapping"
            aNewCmdItm.Switch = "certmapping:"
            ' Third copy of the nine sub-options, tied to "auth1ecdsap384ca=". It follows directly
            ' after the CA name item it depends on, in the same order as the first two copies.
            aNewCmdItm.DependencyPolicies = "auth1ecdsap384ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Yes", "yes", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "No", "no", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Exclude CA name gets Index 42.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "exclude CA name"
            aNewCmdItm.Switch = "excludecaname:"
            aNewCmdItm.DependencyPolicies = "auth1ecdsap384ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Yes", "yes", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "No", "no", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' CA type gets Index 43.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "CA type"
            aNewCmdItm.Switch = "catype:"
            aNewCmdItm.DependencyPolicies = "auth1ecdsap384ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Root", "root", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Intermediate", "intermediate", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate hash gets Index 44.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate hash"
            aNewCmdItm.Switch = "certhash:"
            aNewCmdItm.DependencyPolicies = "auth1ecdsap384ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Follow renewal gets Index 45.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "follow renewal"
            aNewCmdItm.Switch = "followrenewal:"
            aNewCmdItm.DependencyPolicies = "auth1ecdsap384ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Yes", "yes", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "No", "no", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate EKU gets Index 46.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate EKU"
            aNewCmdItm.Switch = "certeku:"
            aNewCmdItm.DependencyPolicies = "auth1ecdsap384ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate name gets Index 47.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate name"
            aNewCmdItm.Switch = "certname:"
            aNewCmdItm.DependencyPolicies = "auth1ecdsap384ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate name type gets Index 48, with the same six entries in the same order as
            ' the other two copies.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate name type"
            aNewCmdItm.Switch = "certnametype:"
            aNewCmdItm.DependencyPolicies = "auth1ecdsap384ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectAltDNS", "subjectaltdns", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectAltEmail", "subjectaltemail", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectCN", "subjectcn", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectOU", "subjectou", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectO", "subjecto", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectDC", "subjectdc", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate criteria type gets Index 49 and SyntaxPosition 54. It is the last row
            ' tied to "auth1ecdsap384ca=".
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate criteria type"
            aNewCmdItm.Switch = "certcriteriatype:"
            aNewCmdItm.DependencyPolicies = "auth1ecdsap384ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Selection", "selection", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Validation", "validation", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Both", "both", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' The ECDSAP384 Health Cert gets Index 50 and SyntaxPosition 55. It is the last row in
            ' colour group 2, because the next row switches to group 4.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Authentication 1 ECDSAP384 Health Cert"
            aNewCmdItm.Switch = "auth1ecdsap384healthcert="
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            aNewCmdItm.ComboBoxItems = yesNoCombO_
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Authentication 2 gets Index 51 and SyntaxPosition 56.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Authentication 2"
            ' Authentication 2 opens colour group 4, which runs through its last certificate
            ' sub-option.
            aNewCmdItm.Switch = "auth2="
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            ' Nine entries, upper bound 8. Count 9 matches.
            ReDim aNewCmdItm.ComboBoxItems.Item(8)
            aNewCmdItm.ComboBoxItems.Count = 9
            IncrementComboIndex(True, True)
            ' Nine pairs fill the nine slots sized above, in the order written. Next to
            ' Authentication 1's list, this one has user entries and User NTLM, and it has no
            ' Computer Kerberos, Computer NTLM or Computer PSK entries.
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "Anonymous"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "anonymous"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "Computer Cert"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "computercert"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "User Cert"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "usercert"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "User kerberos"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "userkerb"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "Computer Cert ECDSAP 256"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "computercertecdsap256"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "Computer Cert ECDSAP 384"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "computercertecdsap384"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "User Cert ECDSAP 256"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "usercertecdsap256"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "User Cert ECDSAP 384"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "usercertecdsap384"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "User NTLM"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "userntlm"
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' The Authentication 2 kerb proxy name gets Index 52 and SyntaxPosition 57. It follows
            ' Authentication 2 directly because this section has no PSK row.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Authentication 2 kerb proxy fully-qualified DNS name"
            aNewCmdItm.Switch = "auth2kerbproxyfqdn="
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' The Authentication 2 CA name gets Index 53 and SyntaxPosition 58. Its dependent rows
            ' take Index 54 to 61.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Authentication 2 CA name"
            ' "auth2ca=" is the key named by the eight sub-options that follow. Renaming it means
            ' editing each of their policies.
            aNewCmdItm.Switch = "auth2ca="
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate mapping under "auth2ca=" gets Index 54 and SyntaxPosition 59.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate mapping"
            aNewCmdItm.Switch = "certmapping:"
            ' Sub-options for "auth2ca=". This copy has eight items and runs from certificate
            ' mapping straight to CA type, so Index numbers here are not in step with an
            ' Authentication 1 copy.
            aNewCmdItm.DependencyPolicies = "auth2ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Yes", "yes", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "No", "no", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' CA type gets Index 55. This is the place where the Authentication 1 copies have
            ' exclude CA name.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "CA type"
            aNewCmdItm.Switch = "catype:"
            aNewCmdItm.DependencyPolicies = "auth2ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Root", "root", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Intermediate", "intermediate", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate hash gets Index 56.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate hash"
            aNewCmdItm.Switch = "certhash:"
            aNewCmdItm.DependencyPolicies = "auth2ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Follow renewal gets Index 57.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "follow renewal"
            aNewCmdItm.Switch = "followrenewal:"
            aNewCmdItm.DependencyPolicies = "auth2ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Yes", "yes", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "No", "no", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate EKU gets Index 58.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate EKU"
            aNewCmdItm.Switch = "certeku:"
            aNewCmdItm.DependencyPolicies = "auth2ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate name gets Index 59.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate name"
            aNewCmdItm.Switch = "certname:"
            aNewCmdItm.DependencyPolicies = "auth2ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate name type gets Index 60.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate name type"
            aNewCmdItm.Switch = "certnametype:"
            aNewCmdItm.DependencyPolicies = "auth2ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectAltDNS", "subjectaltdns", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectAltEmail", "subjectaltemail", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectCN", "subjectcn", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectOU", "subjectou", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectO", "subjecto", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectDC", "subjectdc", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate criteria type gets Index 61. It is the last row tied to "auth2ca=".
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate criteria type"
            aNewCmdItm.Switch = "certcriteriatype:"
            aNewCmdItm.DependencyPolicies = "auth2ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Selection", "selection", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Validation", "validation", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Both", "both", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' The Authentication 2 ECDSAP256 CA name gets Index 62 and SyntaxPosition 67. The
            ' Authentication 2 section has no Health Cert rows, so its runs are nine rows long,
            ' one CA name row plus eight sub-options, and 53 + 9 gives 62.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Authentication 2 ECDSAP256 CA name"
            ' "auth2ecdsap256ca=" is the key named by the eight sub-options that follow.
            aNewCmdItm.Switch = "auth2ecdsap256ca="
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate mapping for this copy gets Index 63, nine rows after its twin at Index
            ' 54.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate mapping"
            aNewCmdItm.Switch = "certmapping:"
            ' Sub-options for "auth2ecdsap256ca=", the same eight items in the same order as the
            ' auth2ca copy.
            aNewCmdItm.DependencyPolicies = "auth2ecdsap256ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Yes", "yes", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "No", "no", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' CA type gets Index 64.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "CA type"
            aNewCmdItm.Switch = "catype:"
            aNewCmdItm.DependencyPolicies = "auth2ecdsap256ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Root", "root", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Intermediate", "intermediate", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate hash gets Index 65.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate hash"
            aNewCmdItm.Switch = "certhash:"
            aNewCmdItm.DependencyPolicies = "auth2ecdsap256ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Follow renewal gets Index 66.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "follow renewal"
            aNewCmdItm.Switch = "followrenewal:"
            aNewCmdItm.DependencyPolicies = "auth2ecdsap256ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Yes", "yes", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "No", "no", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate EKU gets Index 67.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate EKU"
            aNewCmdItm.Switch = "certeku:"
            aNewCmdItm.DependencyPolicies = "auth2ecdsap256ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate name gets Index 68.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate name"
            aNewCmdItm.Switch = "certname:"
            aNewCmdItm.DependencyPolicies = "auth2ecdsap256ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate name type gets Index 69.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate name type"
            aNewCmdItm.Switch = "certnametype:"
            aNewCmdItm.DependencyPolicies = "auth2ecdsap256ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectAltDNS", "subjectaltdns", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectAltEmail", "subjectaltemail", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectCN", "subjectcn", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectOU", "subjectou", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectO", "subjecto", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectDC", "subjectdc", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate criteria type gets Index 70. It is the last row tied to
            ' "auth2ecdsap256ca=".
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate criteria type"
            aNewCmdItm.Switch = "certcriteriatype:"
            aNewCmdItm.DependencyPolicies = "auth2ecdsap256ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Selection", "selection", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Validation", "validation", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Both", "both", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' The Authentication 2 ECDSAP384 CA name gets Index 71 and SyntaxPosition 76. Its
            ' dependent rows take Index 72 to 79.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Authentication 2 ECDSAP384 CA name"
            ' "auth2ecdsap384ca=" is the key named by the eight sub-options that follow.
            aNewCmdItm.Switch = "auth2ecdsap384ca="
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate mapping for this copy gets Index 72.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate mapping"
            aNewCmdItm.Switch = "certmapping:"
            ' Sub-options for "auth2ecdsap384ca=", again the eight items of the auth2ca copy. This
            ' is the last CA name group before the quick mode options.
            aNewCmdItm.DependencyPolicies = "auth2ecdsap384ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Yes", "yes", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "No", "no", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' CA type gets Index 73.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "CA type"
            aNewCmdItm.Switch = "catype:"
            aNewCmdItm.DependencyPolicies = "auth2ecdsap384ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Root", "root", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Intermediate", "intermediate", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate hash gets Index 74.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate hash"
            aNewCmdItm.Switch = "certhash:"
            aNewCmdItm.DependencyPolicies = "auth2ecdsap384ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Follow renewal gets Index 75.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "follow renewal"
            aNewCmdItm.Switch = "followrenewal:"
            aNewCmdItm.DependencyPolicies = "auth2ecdsap384ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Yes", "yes", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "No", "no", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate EKU gets Index 76.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate EKU"
            aNewCmdItm.Switch = "certeku:"
            aNewCmdItm.DependencyPolicies = "auth2ecdsap384ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate name gets Index 77.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate name"
            aNewCmdItm.Switch = "certname:"
            aNewCmdItm.DependencyPolicies = "auth2ecdsap384ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.TextBox
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate name type gets Index 78.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate name type"
            aNewCmdItm.Switch = "certnametype:"
            aNewCmdItm.DependencyPolicies = "auth2ecdsap384ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectAltDNS", "subjectaltdns", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectAltEmail", "subjectaltemail", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectCN", "subjectcn", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectOU", "subjectou", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectO", "subjecto", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "SubjectDC", "subjectdc", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Certificate criteria type gets Index 79 and SyntaxPosition 84. It is the last
            ' indented row and the last row in colour group 4.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "certificate criteria type"
            aNewCmdItm.Switch = "certcriteriatype:"
            aNewCmdItm.DependencyPolicies = "auth2ecdsap384ca=^1~2"
            aNewCmdItm.ListviewDisplaynameIndentation = 1
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Selection", "selection", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Validation", "validation", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Both", "both", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' QM PFS gets Index 80 and SyntaxPosition 85. It is the first of the four closing
            ' group 1 options, Index 80 to 83.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "QM PFS"
            aNewCmdItm.Switch = "qmpfs="
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            ' QM PFS brings back colour group 1. Seven entries, upper bound 6, with "(default)" on
            ' the last entry, None.
            ReDim aNewCmdItm.ComboBoxItems.Item(6)
            aNewCmdItm.ComboBoxItems.Count = 7
            IncrementComboIndex(True, True)
            ' Seven pairs fill the seven slots in the order written, from DHGroup1 to None.
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "DHGroup1"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "dhgroup1"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "DHGroup2"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "dhgroup2"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "DHGroup14"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "dhgroup14"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "ECDHP256"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "ecdhp256"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "ECDHP384"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "ecdhp384"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "Main Mode"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "mainmode"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "None (default)"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "none"
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' QM Security Methods gets Index 81 and SyntaxPosition 86.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "QM Security Methods"
            aNewCmdItm.Switch = "qmsecmethods="
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            ' Single slot, upper bound 0, so "default" is the only listed value.
            ReDim aNewCmdItm.ComboBoxItems.Item(0)
            aNewCmdItm.ComboBoxItems.Count = 1
            IncrementComboIndex(True, True)
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).DisplayName = "Default"
            aNewCmdItm.ComboBoxItems.Item(IncrementComboIndex(, True)).Switch = "default"
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Exempt IPSEC protected connections gets Index 82 and SyntaxPosition 87.
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Exempt IPSEC protected connections"
            aNewCmdItm.Switch = "exemptipsecprotectedconnections="
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            ' Exempt IPSEC protected connections builds its own Yes/No entries through
            ' SetComboBoxData instead of using yesNoCombO_.
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Yes", "yes", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "No", "no", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm

            ' Apply Authz gets Index 83 and SyntaxPosition 88. The last option row is therefore
            ' stored at Item(83).
            aNewCmdItm = InitializeMyCommandItem()
            itmIndex = itmIndex + 1
            syntaxIndex = syntaxIndex + 1
            aNewCmdItm.Index = itmIndex
            aNewCmdItm.DisplayName = "Apply Authz"
            aNewCmdItm.Switch = "applyauthz="
            aNewCmdItm.InputControlType = InputControlTypeEnum.ComboBox
            ' Apply Authz builds its own Yes/No entries the same way. It is the last option before
            ' Help.
            IncrementComboIndex(True, True)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "Yes", "yes", IncrementComboIndex)
            SetComboBoxData(aNewCmdItm.ComboBoxItems, "No", "no", IncrementComboIndex)
            aNewCmdItm.ConcatenateTextValueToPrevText = True
            aNewCmdItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aNewCmdItm.SyntaxPosition = syntaxIndex
            ReDim Preserve .Item(itmIndex)
            .Item(itmIndex) = aNewCmdItm


            ' Help is built with New rather than InitializeMyCommandItem. Any field not set below
            ' keeps MyCommandItem's own default.
            Dim newCmdItm As New MyCommandItem

            '-----------------------------------------------------------
            '  'Help' is always the last one.
            itmIndex = itmIndex + 1
            ' Help takes the same step so its SyntaxPosition stays Index plus 5. New options
            ' belong above this block so that Help keeps the highest Index and position.
            syntaxIndex = syntaxIndex + 1
            ' Help gets Index 84 and SyntaxPosition 89, matching the Index-plus-five rule from the
            ' top of the function.
            newCmdItm.Index = itmIndex
            newCmdItm.DisplayName = "Help"
            ' This is the only switch in the list with neither a trailing equals sign nor a colon.
            newCmdItm.Switch = "/?"
            ' Help is the only item here with ExecuteOnDBLClick and IsHelpItem set. It is also the
            ' only one without ConcatenateTextValueToPrevText.
            newCmdItm.ExecuteOnDBLClick = True
            ' globalHelpItemBackgroundColoR_ is used only on this row, which sets Help apart in
            ' colour from the three option groups.
            newCmdItm.PermanentBgColor = globalHelpItemBackgroundColoR_
            newCmdItm.IsHelpItem = True
            newCmdItm.SyntaxPosition = syntaxIndex
            ' This grows the Item array to 85 slots, 0 to 84, one more than the 84 option rows.
            ReDim Preserve .Item(itmIndex)
            ' After this store itmIndex is 84, so the Count set below is 85: one more than the
            ' last 0-based Index. Count is set only after the last item is stored.
            .Item(itmIndex) = newCmdItm
            '-----------------------------------------------------------

            .Count = itmIndex + 1
        End With
    End Function
End Module
