' Builds the list of input items for a firewall "set rule" command line and returns it as one
' MyCommandItemCollection for the caller to display and assemble. A single function fills the
' collection in a fixed order. First come the fields that choose which rule to change, then a
' read-only "new" checkbox, then the fields that give the rule's new values, and last a help item.
' Two running counters are shared by every block: intItemIndx sets each item's Index and array
' slot, and intSyntaxPos sets its SyntaxPosition, so block order decides both. Most combo box
' lists are written through IncrementComboIndex, each list starting with a call of
' IncrementComboIndex(True, True).
Option Explicit On

Module Advfirewall_Firewall_SetRule

    ''' <summary>
    ''' Takes no arguments and builds every item from literals and module-level values such as the
    ''' background colours and yesNoCombO_. The result holds 31 items, indices 0 to 30, with the
    ''' help item last.
    ''' </summary>
    Public Function InitializeAdvfirewallFirewallSetRuleData() As MyCommandItemCollection
        Dim localReturn As MyCommandItemCollection
        ' These collection-level settings are fixed for this command: data is not limited to the
        ' selected item, and the collection is marked as the end of a branch.
        localReturn.ExtractDataOfSelectedItemOnly = False
        localReturn.IsEndOfBranch = True
        ' -1 means that no item starts out selected; any valid selection would be 0 or above.
        localReturn.CurrentlySelectedItemIndex = -1
        Dim itm As New MyCommandItem
        ' Starts at -1 because every block increments before use, so the first item, Group, lands
        ' at index 0 and each later block takes the next slot.
        Dim intItemIndx As Integer = -1
        ' Also incremented before use, so Group gets SyntaxPosition 5, Name 6, and so on. After 31
        ' increments the help item gets 35. Moving a block changes the positions of every item
        ' after it.
        Dim intSyntaxPos As Integer = 4

#Region "Add items for required fields"

        'Add items for required fields
        itm = InitializeMyCommandItem()
        ' Every block follows the same steps. It replaces itm with InitializeMyCommandItem's
        ' result, advances both counters, sets the item's fields, grows the array by one and
        ' stores the item. Skipping either increment would make two items share a slot or a syntax
        ' position.
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "Group"
        itm.Switch = "group="
        ' Group and Name each name the other in DependencyPolicies and ExclusiveList, and both are
        ' required. The policy strings are stored exactly as written and are read elsewhere, so
        ' their text must not be reformatted.
        itm.DependencyPolicies = "name=^14~0"
        itm.ExclusiveList = "name=-"
        itm.InputControlType = InputControlTypeEnum. _
            TextBox
        ' Group and Name are the only required items before the "new" checkbox. Their paired
        ' exclusive lists tie the two required fields together rather than leaving them
        ' independent.
        itm.IsRequired = True
        itm.AutoQuote = True
        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ' ReDim Preserve grows the array to exactly intItemIndx + 1 slots and keeps the items
        ' already stored. Without Preserve, each block would wipe out the items added before it.
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "Name"
        itm.Switch = "name="
        itm.DependencyPolicies = "group=^14~0"
        itm.ExclusiveList = "group=-"
        itm.InputControlType = InputControlTypeEnum. _
            TextBox
        itm.IsRequired = True
        itm.AutoQuote = True
        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "Direction"
        itm.Switch = "dir="
        ' Names the Edge item by its switch text "edge=". Edge in turn depends on "dir=in", so the
        ' two items are linked only by switch strings, and renaming either switch means updating
        ' the other.
        itm.DependentExclusionList = "edge="
        itm.InputControlType = InputControlTypeEnum. _
            ComboBox
        ' A fixed-size list: ReDim with upper bound 1 gives two slots, and Count is set to 2 to
        ' match. The number of DisplayName/Switch pairs written below must equal that size,
        ' because a third pair would index past the array.
        ReDim itm.ComboBoxItems.Item(1)
        itm.ComboBoxItems.Count = 2

        ' The reset call comes before any entry is written. Each entry is then written as a
        ' DisplayName line followed by a Switch line, each using its own
        ' IncrementComboIndex(False, True) call for the slot, so the pairs must stay together and
        ' in this order.
        IncrementComboIndex(True, True)
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "In"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "in"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Out"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "out"

        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "Profile"
        itm.Switch = "profile="
        itm.InputControlType = InputControlTypeEnum. _
            ComboBox
        ' Four slots with Count 4, matching the four profile entries written below. The first
        ' entry's label marks "any" as the default.
        ReDim itm.ComboBoxItems.Item(3)
        itm.ComboBoxItems.Count = 4
        IncrementComboIndex(True, True)
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = _
            "Any (default)"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = _
            "Domain"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "domain"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = _
            "Private"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "private"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = _
            "Public"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "public"
        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "Program"
        itm.Switch = "program="
        itm.InputControlType = InputControlTypeEnum.TextBox
        ' A free-text field with a file-open browse dialog. AutoQuote is set because a program
        ' path can contain spaces.
        itm.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        itm.AutoQuote = True
        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "Service"
        itm.Switch = "service="
        itm.InputControlType = InputControlTypeEnum.ComboBox
        ' A one-entry list holding only "any", with Count 1 to match. AutoQuote is set here as
        ' well.
        ReDim itm.ComboBoxItems.Item(0)
        itm.ComboBoxItems.Count = 1
        IncrementComboIndex(True, True)
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
        itm.AutoQuote = True
        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "Local IP Address"
        itm.Switch = "localip="
        itm.InputControlType = InputControlTypeEnum. _
            ComboBox
        ' Same one-entry layout as Service: one slot, Count 1, a single "any" entry.
        ReDim itm.ComboBoxItems.Item(0)
        itm.ComboBoxItems.Count = 1
        IncrementComboIndex(True, True)
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"

        itm.AutoQuote = True
        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "Remote IP Address"
        itm.Switch = "remoteip="
        itm.InputControlType = InputControlTypeEnum. _
            ComboBox
        ReDim itm.ComboBoxItems.Item(5)
        itm.ComboBoxItems.Count = 6
        ' Unlike the other lists, these entries are written at literal indices 0 to 5 without
        ' IncrementComboIndex. The six entries match both ReDim's upper bound of 5 and Count 6, so
        ' adding an entry means changing all three.
        itm.ComboBoxItems.Item(0).DisplayName = "Any"
        itm.ComboBoxItems.Item(0).Switch = "any"
        itm.ComboBoxItems.Item(1).DisplayName = "Default Gateway"
        itm.ComboBoxItems.Item(1).Switch = "defaultgateway"
        itm.ComboBoxItems.Item(2).DisplayName = "DHCP"
        itm.ComboBoxItems.Item(2).Switch = "dhcp"
        itm.ComboBoxItems.Item(3).DisplayName = "DNS"
        itm.ComboBoxItems.Item(3).Switch = "dns"
        itm.ComboBoxItems.Item(4).DisplayName = "Local Subnet"
        itm.ComboBoxItems.Item(4).Switch = "localsubnet"
        itm.ComboBoxItems.Item(5).DisplayName = "WINS"
        itm.ComboBoxItems.Item(5).Switch = "wins"
        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "Local Port"
        itm.Switch = "localport="
        ' Two comma-separated policy entries naming protocol=tcp and protocol=udp, stored as
        ' literal text. The same string appears on Remote Port and on both "new" port items.
        itm.DependencyPolicies = "protocol=tcp^14~24,protocol=udp^14~24"

        itm.InputControlType = InputControlTypeEnum. _
            ComboBox
        ' Allocates 31 slots as a working buffer larger than needed. Count is not set up front:
        ' the code takes it from the last IncrementComboIndex return value and trims the array to
        ' that size afterwards.
        ReDim itm.ComboBoxItems.Item(30)
        IncrementComboIndex(True, True)
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "RPC"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "rpc"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = _
            "RPC-EPMap"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "rpc-epmap"
        ' The value returned after the last entry becomes Count. With the three entries here, a
        ' return of 3 keeps slots 0 to 2.
        itm.ComboBoxItems.Count = IncrementComboIndex(False, True)

        ' Trims the oversized buffer so that the array length equals Count; without it, 28 empty
        ' slots would remain after the three entries. If Count were 0, the upper bound would be
        ' -1, which leaves an empty array.
        ReDim Preserve _
            itm.ComboBoxItems.Item( _
                itm.ComboBoxItems.Count - 1 _
                )

        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "Remote Port"
        itm.Switch = "remoteport="
        itm.DependencyPolicies = "protocol=tcp^14~24,protocol=udp^14~24"

        itm.InputControlType = InputControlTypeEnum.ComboBox
        ReDim itm.ComboBoxItems.Item(30)
        IncrementComboIndex(True, True)
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"

        ' Only "any" is written here, so after the trim the list holds a single entry, unlike
        ' Local Port, which also offers the RPC values.
        itm.ComboBoxItems.Count = IncrementComboIndex(False, True)

        ReDim Preserve _
            itm.ComboBoxItems.Item( _
                itm.ComboBoxItems.Count - 1 _
                )

        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm


        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "Protocol"
        itm.Switch = "protocol="
        ' This exclusion list names items by DisplayName ("New Local Port", "New Remote Port"),
        ' whereas Direction's list uses a switch. Renaming those items' DisplayName would break
        ' the reference.
        itm.DependentExclusionList = "New Local Port,New Remote Port"
        itm.InputControlType = InputControlTypeEnum. _
            ComboBox
        ReDim itm.ComboBoxItems.Item(30)
        IncrementComboIndex(True, True)
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "ICMPv4"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "icmpv4"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "ICMPv6"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "icmpv6"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "TCP"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "tcp"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "UDP"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "udp"

        ' Five protocol entries are written, so Count and the trimmed array cover five slots. The
        ' TCP and UDP switch values match the text in the port items' DependencyPolicies.
        itm.ComboBoxItems.Count = IncrementComboIndex(False, True)
        ReDim Preserve _
            itm.ComboBoxItems.Item( _
                itm.ComboBoxItems.Count - 1 _
                )

        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "New"
        ' The switch has no "=", so this item contributes a bare word rather than a name=value
        ' pair.
        itm.Switch = "new"
        itm.InputControlType = InputControlTypeEnum.CheckBox
        itm.IsRequired = True
        ' Required, read-only and pre-checked both on the item and in the list view, so this fixed
        ' switch is set up to always be part of the command.
        itm.IsReadOnly = True
        itm.IsChecked = True
        itm.IsCheckedInListview = True
        ' From this item on, every item except the help item uses the group 1 colour instead of
        ' group 4, so colour marks the "new values" section.
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "New Name"
        ' Uses the same switch "name=" as the Name item at index 1. The two differ only in Index,
        ' DisplayName, colour and SyntaxPosition (6 versus 17).
        itm.Switch = "name="
        itm.DependentExclusionList = "group="
        itm.InputControlType = InputControlTypeEnum. _
            TextBox
        itm.AutoQuote = True
        ' ExclusiveToNone is set on this item only. Its DependentExclusionList names "group=", the
        ' switch of the Group item.
        itm.ExclusiveToNone = True
        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "New Direction"
        itm.Switch = "dir="
        itm.InputControlType = InputControlTypeEnum. _
            ComboBox
        ' Same two-entry layout as Direction: two slots, Count 2, "in" and "out".
        ReDim itm.ComboBoxItems.Item(1)
        itm.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "In"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "in"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Out"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "out"
        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "New Program"
        itm.Switch = "program="
        itm.InputControlType = InputControlTypeEnum.TextBox
        ' Same browse and quoting settings as Program, but in the group 1 section.
        itm.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        itm.AutoQuote = True
        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "New Service"
        itm.Switch = "service="
        itm.InputControlType = InputControlTypeEnum.ComboBox
        ReDim itm.ComboBoxItems.Item(0)
        itm.ComboBoxItems.Count = 1
        IncrementComboIndex(True, True)
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
        itm.AutoQuote = True
        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "New Action"
        itm.Switch = "action="
        itm.InputControlType = InputControlTypeEnum.ComboBox

        ' Three slots with Count 3 for allow, block and bypass. The "bypass" switch text is
        ' referenced by the remote computer group item's DependencyPolicies, so renaming it
        ' affects that item.
        ReDim itm.ComboBoxItems.Item(2)
        itm.ComboBoxItems.Count = 3
        IncrementComboIndex(True, True)
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "allow"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Block"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "block"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Bypass"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "bypass"
        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm


        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "New Description"
        ' Free text with AutoQuote, since a description can contain spaces.
        itm.Switch = "description="
        itm.InputControlType = InputControlTypeEnum. _
            TextBox
        itm.AutoQuote = True
        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "Enable"
        itm.Switch = "enable="
        itm.InputControlType = InputControlTypeEnum.ComboBox
        ' Takes the whole list, including its Count, from yesNoCombO_ instead of building one.
        ' Edge uses the same source, so changing yesNoCombO_ changes both items.
        itm.ComboBoxItems = yesNoCombO_
        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm


        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "New Profile"
        itm.Switch = "profile="
        itm.InputControlType = InputControlTypeEnum. _
            ComboBox
        ' Same four-entry profile layout as Profile, with Count 4 matching ReDim's upper bound of
        ' 3.
        ReDim itm.ComboBoxItems.Item(3)
        itm.ComboBoxItems.Count = 4
        IncrementComboIndex(True, True)
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = _
            "Any (default)"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = _
            "Domain"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "domain"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = _
            "Private"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "private"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = _
            "Public"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "public"
        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "New Local IP Address"
        itm.Switch = "localip="
        itm.InputControlType = InputControlTypeEnum. _
            ComboBox
        ' One "any" entry, Count 1, quoted like Local IP Address.
        ReDim itm.ComboBoxItems.Item(0)
        itm.ComboBoxItems.Count = 1
        IncrementComboIndex(True, True)
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
        itm.AutoQuote = True
        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "New Remote IP Address"
        itm.Switch = "remoteip="
        itm.InputControlType = InputControlTypeEnum. _
            ComboBox
        ' Literal-index layout identical to Remote IP Address. Both lists must be edited together
        ' if their values change.
        ReDim itm.ComboBoxItems.Item(5)
        itm.ComboBoxItems.Count = 6
        itm.ComboBoxItems.Item(0).DisplayName = "Any"
        itm.ComboBoxItems.Item(0).Switch = "any"
        itm.ComboBoxItems.Item(1).DisplayName = "Default Gateway"
        itm.ComboBoxItems.Item(1).Switch = "defaultgateway"
        itm.ComboBoxItems.Item(2).DisplayName = "DHCP"
        itm.ComboBoxItems.Item(2).Switch = "dhcp"
        itm.ComboBoxItems.Item(3).DisplayName = "DNS"
        itm.ComboBoxItems.Item(3).Switch = "dns"
        itm.ComboBoxItems.Item(4).DisplayName = "Local Subnet"
        itm.ComboBoxItems.Item(4).Switch = "localsubnet"
        itm.ComboBoxItems.Item(5).DisplayName = "WINS"
        itm.ComboBoxItems.Item(5).Switch = "wins"
        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm


        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "New Local Port"
        itm.Switch = "localport="
        ' Same protocol-based policy string and RPC entries as Local Port. Only the colour and
        ' position differ.
        itm.DependencyPolicies = "protocol=tcp^14~24,protocol=udp^14~24"

        itm.InputControlType = InputControlTypeEnum. _
            ComboBox
        ReDim itm.ComboBoxItems.Item(30)
        IncrementComboIndex(True, True)
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "RPC"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "rpc"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = _
            "RPC-EPMap"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "rpc-epmap"
        itm.ComboBoxItems.Count = IncrementComboIndex(False, True)
        ReDim Preserve _
            itm.ComboBoxItems.Item( _
                itm.ComboBoxItems.Count - 1 _
                )
        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "New Remote Port"
        itm.Switch = "remoteport="
        itm.DependencyPolicies = "protocol=tcp^14~24,protocol=udp^14~24"

        itm.InputControlType = InputControlTypeEnum. _
            ComboBox
        ReDim itm.ComboBoxItems.Item(30)
        IncrementComboIndex(True, True)
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
        ' Only "any" is written, so the trimmed list keeps one entry.
        itm.ComboBoxItems.Count = IncrementComboIndex(False, True)
        ReDim Preserve _
            itm.ComboBoxItems.Item( _
                itm.ComboBoxItems.Count - 1 _
                )
        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "New Protocol"
        itm.Switch = "protocol="
        ' Names items by DisplayName ("Local Port", "Remote Port"), which refers to the
        ' selection-side port items at indices 8 and 9.
        itm.DependentExclusionList = "Local Port,Remote Port"
        itm.InputControlType = InputControlTypeEnum. _
            ComboBox
        ReDim itm.ComboBoxItems.Item(30)
        IncrementComboIndex(True, True)
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "ICMPv4"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "icmpv4"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "ICMPv6"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "icmpv6"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "TCP"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "tcp"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "UDP"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "udp"
        itm.ComboBoxItems.Count = IncrementComboIndex(False, True)
        ReDim Preserve _
            itm.ComboBoxItems.Item( _
                itm.ComboBoxItems.Count - 1 _
                )
        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "New Interface Type"
        itm.Switch = "interfacetype="
        itm.InputControlType = InputControlTypeEnum.ComboBox
        ' Four interface types are written into the 31-slot buffer. The array is then trimmed to
        ' the Count taken from IncrementComboIndex.
        ReDim itm.ComboBoxItems.Item(30)
        IncrementComboIndex(True, True)
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "LAN"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "lan"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "RAS"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "ras"

        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = _
            "Wireless"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "wireless"
        itm.ComboBoxItems.Count = IncrementComboIndex(False, True)
        ReDim Preserve _
            itm.ComboBoxItems.Item( _
                itm.ComboBoxItems.Count - 1 _
                )

        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "New Remote Computer Group (SDDL String)"
        ' Depends on "action=bypass", the switch and value text of the New Action item. If that
        ' entry's Switch changes, this policy string must change with it.
        itm.DependencyPolicies = "action=bypass^13~14"
        itm.Switch = "rmtcomputergrp="
        itm.InputControlType = InputControlTypeEnum.TextBox
        itm.AutoQuote = True
        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "New Remote User Group (SDDL String)"
        ' Free-text field like the computer group item, but with no dependency policy attached.
        itm.Switch = "rmtusrgrp="
        itm.InputControlType = InputControlTypeEnum. _
            TextBox
        itm.AutoQuote = True
        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "Edge"
        ' Depends on "dir=in"; both Direction and New Direction use switch "dir=" with value "in".
        itm.DependencyPolicies = "dir=in^14~24"

        itm.Switch = "edge="
        itm.InputControlType = InputControlTypeEnum.ComboBox
        ' Shares yesNoCombO_ with Enable, so no Count or ReDim is needed here.
        itm.ComboBoxItems = yesNoCombO_
        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

        itm = InitializeMyCommandItem()
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        itm.Index = intItemIndx
        itm.DisplayName = "New Security"
        itm.Switch = "security="
        itm.InputControlType = InputControlTypeEnum.ComboBox
        ' Three entries; the label marks the third entry as the default, so the default is not the
        ' first entry in the list.
        ReDim itm.ComboBoxItems.Item(30)
        IncrementComboIndex(True, True)
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Authenticate"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "authenticate"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "AuthenC"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "authenc"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = _
            "NotRequired (Default)"
        itm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "notrequired"
        itm.ComboBoxItems.Count = IncrementComboIndex(False, True)
        ' Trims the buffer to Count slots, the same as the other oversized lists.
        ReDim Preserve _
                    itm.ComboBoxItems.Item(itm.ComboBoxItems.Count - 1)
        itm.ConcatenateTextValueToPrevText = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = itm

#End Region

#Region "Add Type=ALL help menu item & set component Count"

        'Add Type=ALL help menu item & set component Count
        Dim helpItem As MyCommandItem
        intItemIndx = intItemIndx + 1
        intSyntaxPos = intSyntaxPos + 1
        helpItem.Index = intItemIndx
        helpItem.DisplayName = "Help"
        ' "?" is the help switch. ExecuteOnDBLClick and IsHelpItem set this item apart from the
        ' input fields.
        helpItem.Switch = "?"
        helpItem.ExecuteOnDBLClick = True
        helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True
        helpItem.SyntaxPosition = intSyntaxPos
        ReDim Preserve localReturn.Item(intItemIndx)
        localReturn.Item(intItemIndx) = helpItem
        ' Count comes from the help item's index: 30 + 1 = 31. It must be set after the last item
        ' is stored, so any new item has to be added before the help block, or Count will miss it.
        localReturn.Count = intItemIndx + 1
        Return localReturn
#End Region

    End Function

End Module
