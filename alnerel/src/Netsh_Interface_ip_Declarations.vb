''' <summary>
''' Builds the fixed menu of netsh interface ip commands inside the shared
''' NetCommandsVirtualListviewTrEE_, two levels below one top-level tree entry, with a single
''' function that writes each level of that branch in place. Control runs top-down. The verb list is
''' sized first, then each of Add, Delete, Set and Show has its own list sized and its entries
''' filled. Add's DNS and WINS parameter lists are written out here, while most other child lists
''' come whole from the Initialize…Data functions. The last five verbs are built as local items and
''' each is assigned to its slot in one step. Besides the tree, the function writes the module-level
''' helpIteM1_ and reads globalHelpItemBackgroundColoR_, and each ReDim has to run before any slot
''' it sizes is touched.
''' </summary>
Friend Module Netsh_Interface_ip_Declarations

#Region "Netsh Interface Ip Declarations"

    ''' <summary>
    ''' Fills, in place, the node reached from NetCommandsVirtualListviewTrEE_.Item(parentIndeX_)
    ''' through SubCommandsCollection.Item(8) and then SubCommandsCollection.Item(5). It gets nine
    ''' verb entries, each with its own child list. parentIndeX_ must be a valid index into the
    ''' tree, and both intermediate slots must already exist, or the first statement fails. Each
    ''' call rebuilds this node from scratch, because every ReDim below throws away what the node
    ''' held before.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

#Region "Netsh Interface Ip Data"


        ' ReDim takes the upper bound, not the length, so Item(8) gives nine slots, 0 to 8: Add,
        ' Delete, Set, Show, Dump, Reset, Help, Install and Uninstall. Without Preserve it also
        ' discards any earlier children. It must therefore run before any slot of this list is
        ' filled.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(8)
        ' Count must equal the ReDim bound plus one (8 + 1 = 9). The two are set separately and
        ' nothing here checks that they agree, so change both together when adding or removing a
        ' verb.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Count = 9
        ' The top list and the four verb lists (Add, Delete, Set, Show) set this flag. The DNS and
        ' WINS parameter lists below Add do not set it.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' False because every entry here leads to a deeper list. The DNS and WINS parameter lists
        ' under Add are the ones marked True.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.IsEndOfBranch = False
        ' -1 means nothing is selected. Because the method rebuilds the node, it also clears any
        ' earlier selection at this level.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.CurrentlySelectedItemIndex = -1

#Region "Netsh Interface IP Add"

' DisplayName and FullName are labels only. Switch holds the keyword text, which can differ from
' the label, e.g. "ARP cache" against "arpcache".
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).DisplayName = "Add"
' FullName holds the long form of the verb. At this level Add, Delete, Set, Show, Reset, Install
' and Un-Install each get one, while Dump and Help set only DisplayName, so this method sets no
' long label for those two.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).FullName = "Add Configuration Entry"
' The keyword keeps its capital, as Delete's does, while Set, Show and the five verbs built as
' locals use lower case. The strings are stored exactly as written, so editing the case here
' changes the keyword text this entry carries.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).Switch = "Add"
' The verb sits at SyntaxPosition 4, and each level below sits one position later. For Add DNS
' that gives: DNS at 5, interface name at 6, addr= at 7, index= at 8, help at 9.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SyntaxPosition = 4
' Index repeats the slot number, here 0. Keep the two equal whenever entries are moved or
' inserted.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).Index = 0

' Six slots, bound 5: Address, DNS, Help, Neighbors, Route, WINS. There is no Preserve, so this
' has to come before the slot assignments below.
ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5)
' 5 + 1 = 6, matching the ReDim bound above.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 6
' Add's six-entry list starts with no selection. Because this is set on each rebuild, a selection
' made in the old list does not carry over into the newly sized one.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1

' Add's list sets this flag, as the top list does, but it does not write IsEndOfBranch. Only the
' top list sets IsEndOfBranch to False here, and only the DNS and WINS parameter lists set it to
' True. The Delete, Set and Show lists leave it as the collection holds it.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True

' This writes straight into a slot created by the ReDim above. That only works if a slot already
' holds an instance without being assigned one. Nothing in this method creates the items for slots
' filled this way.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).Index = 0
' Slot 0 of Add. Its six entries run in alphabetical order of DisplayName (Address, DNS, Help,
' Neighbors, Route, WINS), and their Index values count 0 to 5 in step with the slot numbers.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).DisplayName = "Address"
' This FullName is shorter than the Delete branch's Address entry, which reads IP Address Or
' Default Gateway. Set's Address entry sets no FullName.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).FullName = "IP Address"
' The keyword is Address with a capital, the same text the Delete and Set address entries use. The
' Show branch's address entry uses lower-case address instead.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).Switch = "Address"
' All six Add entries take position 5. They are alternatives for the same token and the user picks
' one, so choosing Address gives Add at 4 and Address at 5.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SyntaxPosition = 5
' The Address child list comes whole from its initializer, so this method neither ReDims it nor
' sets its Count.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection = InitializeNetshInterfaceIPAddAddressData()

' DNS is the first of two Add entries whose parameter list is written out in this method rather
' than taken from an initializer. WINS in slot 5 is the other, and the two are built with the same
' sequence of steps.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).Index = 1
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).DisplayName = "DNS"
' Set's DNS server entry uses the same FullName text, DNS Server Address. Delete's DNS server
' entry sets none, and Show's reads DNS Server Addresses.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).FullName = "DNS Server Address"
' DisplayName and Switch share the text DNS here, so the label and the keyword placed at position
' 5 are the same word.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).Switch = "DNS"
' Position 5, like the other Add entries. The inline list that follows continues the count at 6 to
' 9, so if the DNS token ever moves, this value and the four positions below have to move
' together.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SyntaxPosition = 5
' Four slots, bound 3: interface name, addr=, index= and help.
ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3)
' 3 + 1 = 4.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 4
' True marks this list as the last level. None of its entries gets a child list here.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = True
' The DNS parameter list also starts with no selection. After the ReDim, this list sets four
' list-level properties: Count, IsEndOfBranch, this index and ParentName.
' ExtractDataOfSelectedItemOnly is not among them, unlike the verb lists.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
' ParentName is set only on the two parameter lists built inline in this method, DNS and WINS.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "Netsh Interface IP Add DNS"

' Assigning the shared interface-name entry replaces the whole slot. Index and SyntaxPosition are
' set after this line for that reason; set before it, they would be lost.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0) = InitializeNesthInterfaceNameSharedSwitchData()
' This writes into the object the shared initializer just returned, so slot number 0 comes from
' this method and not from the initializer. The WINS list writes the same two properties the same
' way after its own assignment.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).Index = 0
' 6 places the interface name right after the DNS keyword at 5.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SyntaxPosition = 6
' The label reads DNS Address. The text that names the parameter comes from Switch further down
' (addr=), and the WINS list pairs the same Switch text with its own label.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).DisplayName = "DNS Address"
' Index 1 follows the slot number, right after the interface name in slot 0, and the parameter
' order on the line runs the same way.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).Index = 1
' TextBox marks this as a value the user types. In this method only the addr= and index= entries
' of the DNS and WINS lists set an InputControlType. The other entries leave it as the item
' already holds it.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).InputControlType = InputControlTypeEnum.TextBox
' Only addr= is marked IsRequired. The index= entry below has no such flag and may be left empty.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).IsRequired = True
' In this method this flag is set only on addr= and index= in the DNS and WINS lists. Each of
' those four entries also sets AutoQuote, so when one list changes, the matching flags in the
' other should change with it.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).ConcatenateTextValueToPrevText = True
' AutoQuote is set here on the same four typed-value entries and on nothing else. The
' interface-name entry in slot 0 gets whatever the shared initializer gives it for these flags,
' because this method writes only its Index and SyntaxPosition.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).AutoQuote = True
' The trailing "=" belongs to the switch text, in the name=value form netsh parameters use.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).Switch = "addr="
' The parameters follow the interface name in fixed order: addr= at 7, index= at 8, help at 9.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SyntaxPosition = 7
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).DisplayName = "DNS Index"
' Index 2 matches slot 2. Index and slot number stay equal across this whole list, including slots
' 0 and 3, which are filled by assignment and then given their Index.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).Index = 2
' This is the same TextBox input as addr= in slot 1, so both typed parameters of the DNS line use
' one input style.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).InputControlType = InputControlTypeEnum.TextBox
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).ConcatenateTextValueToPrevText = True
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).AutoQuote = True
' index= follows the same name=value form as addr=. The user's text is meant to follow directly
' after it, which is why the two text flags above are set on this entry too.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).Switch = "index="
' 8 puts index= directly after addr= at 7. Inserting a parameter between them, or moving addr=,
' means renumbering this value and the help slot's 9 below.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SyntaxPosition = 8
' helpIteM1_ is declared empty in Declarations; it is filled here as the help entry of the DNS
' and WINS lists, so that those slots get a name, a switch and the help flags.
helpIteM1_.DisplayName = "Help" : helpIteM1_.Switch = "?" : helpIteM1_.IsHelpItem = True : helpIteM1_.ExecuteOnDBLClick = True
' In this method PermanentBgColor and IsHelpItem are set only on helpIteM1_. The Help entries in
' the Add, Delete and Set lists and the top-level helpit_ set neither, so from this code only the
' help slots of the DNS and WINS lists carry the help colour and flag.
helpIteM1_.PermanentBgColor = globalHelpItemBackgroundColoR_
' As with the interface-name slot, assigning helpIteM1_ replaces the slot. Its SyntaxPosition and
' Index must come after this line.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3) = helpIteM1_
' 9 puts help after index= at 8, as the last part of the line.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SyntaxPosition = 9
' Index 3 fills the last slot the DNS list's ReDim bound of 3 allows. A fifth DNS parameter needs
' that bound and the Count of 4 raised first.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).Index = 3

' Add's Help entry has no child list and is marked to run on double-click.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).Index = 2
' This Help entry uses the same DisplayName and Switch texts as helpIteM1_ but is filled directly
' in its slot. It therefore gets no IsHelpItem flag or background colour from this method.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).DisplayName = "Help"
' ? is the keyword text of each Help entry in this method. It sits at position 5 here and in the
' Delete, Set and top-level Help entries, and at 9 in the DNS and WINS lists.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).Switch = "?"
' 5 makes help the object of Add itself, so the tokens read Add at 4 and ? at 5.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).ExecuteOnDBLClick = True

' Slot 3 of Add, between Help and Route, in line with the alphabetical order of this list.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).Index = 3
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).DisplayName = "Neighbors"
' Set's Neighbors entry uses the same FullName, Neighbor Address. Delete's and Show's Neighbors
' entries use other labels, but all four use the keyword neighbors.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).FullName = "Neighbor Address"
' Lower-case neighbors, while the Address entry above keeps a capital. The keyword strings in this
' list do not follow one case rule, so copy each one as written.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).Switch = "neighbors"
' Position 5, with Add at 4 before it: the tokens read Add 4, neighbors 5, and the initializer's
' list supplies anything after that.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SyntaxPosition = 5
' Neighbors and Route take their child lists from their own initializers, as Address does.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SubCommandsCollection = InitializeNetshInterfaceIPAddNeighborsData()

' Slot 4 of Add. Add, Delete, Set and Show each call their own route initializer later in this
' method, so the four Route child lists can differ from one another.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).Index = 4
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).DisplayName = "Route"
' The FullName here reads Route Over An Interface. The Set and Show route entries use Route
' Parameters and Route Table Entries, and Delete's route entry sets none.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).FullName = "Route Over An Interface"
' Lower-case route. The Delete, Set and Show route entries use the same text, so only the verb at
' position 4 tells the four route commands apart.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).Switch = "route"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SyntaxPosition = 5
' Add's own route initializer. A change made inside it reaches only this Route entry, not the
' Delete, Set or Show route lists built further down.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SubCommandsCollection = InitializeNetshInterfaceIPAddRouteData()

' WINS fills slot 5, the last one Add's ReDim bound of 5 allows. A seventh Add entry needs that
' bound and the Count of 6 raised first.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).Index = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).DisplayName = "WINS"
' The same FullName text as Set's WINS server entry, WINS Server Address, and one word short of
' Show's WINS Server Addresses.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).FullName = "WINS Server Address"
' Upper-case WINS, as in Delete's WINS server entry. The Set and Show WINS entries use lower-case
' wins.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).Switch = "WINS"
' Position 5, like DNS. Picking WINS here gives Add at 4 and WINS at 5, and the WINS parameter
' list below continues from 6.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SyntaxPosition = 5

' This list mirrors the DNS list slot for slot: interface name, addr=, index=, help. Only the
' DisplayName texts and ParentName differ, so a layout change in one normally belongs in the other
' too.
ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3)
' 3 + 1 = 4, the same size as the DNS list.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Count = 4
' End of branch, as in the DNS list, so none of the four WINS parameters gets a child list from
' this method.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.IsEndOfBranch = True
' No selection at first. A rebuild clears any earlier pick in this list, just as it does in the
' DNS list.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.CurrentlySelectedItemIndex = -1
' ParentName spells out the whole command path down to WINS, in the same form as the DNS list's
' name with WINS in place of DNS.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.ParentName = "Netsh Interface IP Add WINS"

' As for DNS, Index and SyntaxPosition must be set after this assignment.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0) = InitializeNesthInterfaceNameSharedSwitchData()
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).Index = 0
' 6 follows WINS at 5. Traced through this list, the line reads Add 4, WINS 5, interface name 6,
' addr= 7, index= 8, ? 9, the same positions as the DNS line.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SyntaxPosition = 6
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).DisplayName = "WINS Address"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).Index = 1
' TextBox again, so the WINS and DNS addr= entries take typed input the same way.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).InputControlType = InputControlTypeEnum.TextBox
' As for DNS, addr= is required and index= is not.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).IsRequired = True
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).ConcatenateTextValueToPrevText = True
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).AutoQuote = True
' This is the same addr= text as the DNS list. The keyword at position 5, WINS or DNS, is what
' tells the two commands apart, not this switch.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).Switch = "addr="
' 7, directly after the interface name at 6. Keep this equal to the DNS list's addr= position
' while the two lists mirror each other.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SyntaxPosition = 7
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).DisplayName = "WINS Index"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).Index = 2
' TextBox for the typed index value, as in the DNS list.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).InputControlType = InputControlTypeEnum.TextBox
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).ConcatenateTextValueToPrevText = True
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).AutoQuote = True
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).Switch = "index="
' 8, one after addr=. This value and the help slot's 9 below are the last two positions on the Add
' WINS line.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SyntaxPosition = 8
' helpIteM1_ replaces the slot, so its SyntaxPosition and Index are set afterwards.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3) = helpIteM1_
' 9 matches the DNS help slot, so help ends both Add parameter lines.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SyntaxPosition = 9
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).Index = 3

#End Region

#Region "Netsh Interface IP Delete"

' Slot 1 of the top list, Delete, the second verb whose list is filled inline, here with nine
' entries.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).DisplayName = "Delete"
' The long label for the verb. Like Add, Delete sets both DisplayName and FullName at this level.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).FullName = "Delete Configuration Entry"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).Switch = "Delete"
' 4 is the verb position. Each of the nine Delete entries below takes 5, one after it, so Delete
' ARP cache reads Delete at 4 and arpcache at 5.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SyntaxPosition = 4
' Index 1 matches slot Item(1) of the top list.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).Index = 1

' Nine slots, bound 8: Address, ARP cache, Dest cache, DNS server, Neighbors, Route, WINS server,
' Help and Excl port range. No Preserve, so this comes before the slots are filled.
ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8)
' 8 + 1 = 9.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 9
' Delete's list starts with no selection, which a rebuild resets.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
' Set on the Delete list as on the top list and the Add, Set and Show lists.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True

' In this list, ARP cache, Dest cache, Neighbors, Help and Excl port range are marked
' ExecuteOnDBLClick. Address, DNS server, Route and WINS server are not, and lead only to their
' child lists.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).Index = 0
' Slot 0 of Delete. Its child list comes from InitializeNetshInterfaceIPDeleteAddressData, which
' is a separate initializer from the one Add's Address entry uses.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).DisplayName = "Address"
' This FullName, IP Address Or Default Gateway, is longer than Add's plain IP Address. Only the
' label differs, and the keyword is Address in both.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).FullName = "IP Address Or Default Gateway"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).Switch = "Address"
' Position 5. Each of the nine Delete entries, slots 0 to 8, uses 5, since they are alternatives
' for the one token after the verb.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SyntaxPosition = 5
' This replaces Address's child list with the one the Delete address initializer returns. No ReDim
' or Count for that list is written in this method.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection = InitializeNetshInterfaceIPDeleteAddressData()

' Slot 1, ARP cache. Index 1 follows the slot number, as in every slot of this list.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).Index = 1
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).DisplayName = "ARP cache"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).FullName = "Address Resolution Protocol Cache"
' arpcache is one word in lower case. The space and capitals in ARP cache exist only in the label.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).Switch = "arpcache"
' Position 5, so the tokens read Delete 4, arpcache 5.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).ExecuteOnDBLClick = True
' An entry marked ExecuteOnDBLClick can still get a child list from its initializer, as ARP cache
' does here.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection = InitializeNetshInterfaceIPDeleteARPCacheData()

' Slot 2, Dest cache. It is built like ARP cache: marked to run on double-click, with a child list
' from its own initializer.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).Index = 2
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).DisplayName = "Dest cache"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).FullName = "Destination Cache"
' The keyword is destinationcache, spelled out in full, while the label is shortened to Dest
' cache. Show's destination cache entry uses the same Switch.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).Switch = "destinationcache"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).ExecuteOnDBLClick = True
' This initializer is separate from InitializeNetshInterfaceIPShowDestCacheData, which Show's Dest
' cache entry uses, so the two child lists are built independently.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection = InitializeNetshInterfaceIPDeleteDestCacheData()

' Slot 3, DNS server. It sets no FullName, and Route and WINS server in this list are the other
' two entries that go without one.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).Index = 3
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).DisplayName = "DNS server"
' The keyword is DNS in capitals, as in Add. The Set and Show DNS entries use lower-case dns.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).Switch = "DNS"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SyntaxPosition = 5
' Delete's DNS list comes from its own initializer, while Add's DNS list is written out earlier in
' this method.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection = InitializeNetshInterfaceIPDeleteDNSData()

' Slot 4, Neighbors, between DNS server and Route.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).Index = 4
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).DisplayName = "Neighbors"
' This FullName, Flush ARP Cache, differs from the other Neighbors labels in this method (Neighbor
' Address in Add and Set, Neighbor Cache Entries in Show), yet the Switch is neighbors in all
' four.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).FullName = "Flush ARP Cache"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).Switch = "neighbors"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).ExecuteOnDBLClick = True
' Delete's own neighbors initializer. Add, Set and Show each call a different one.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection = InitializeNetshInterfaceIPDeleteNeighborsData()


' Slot 5, Route. It sets no FullName and is not marked to run on double-click, so it only opens
' its child list.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).Index = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).DisplayName = "Route"
' Lower-case route, the same keyword as in the other three verbs' route entries.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).Switch = "route"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SyntaxPosition = 5
' Delete's own route initializer, one of four separate route initializers called in this method.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection = InitializeNetshInterfaceIPDeleteRouteData()

' Slot 6, WINS server, the last of the three Delete entries without a FullName.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).Index = 6
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).DisplayName = "WINS server"
' Upper-case WINS, matching Add's WINS keyword and differing from the lower-case wins under Set
' and Show.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).Switch = "WINS"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).SyntaxPosition = 5
' Delete's WINS child list comes from a WINS-specific initializer, whereas Show's WINS servers
' entry reuses the address initializer.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).SubCommandsCollection = InitializeNetshInterfaceIPDeleteWINSServerData()

' Help takes slot 7 and Index 7, between WINS server and Excl port range.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).Index = 7
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).DisplayName = "Help"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).Switch = "?"
' ? at position 5, so the tokens read Delete 4, ? 5.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).ExecuteOnDBLClick = True

' Excl port range sits after Help, in slot 8. Its Index follows the slot position, not the label.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).Index = 8
' Slot 8 is the last one Delete's ReDim bound of 8 allows. A tenth Delete entry needs that bound
' and the Count of 9 raised first.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).DisplayName = "Excl port range"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).FullName = "Excluded port range"
' excludedportrange is the same keyword that Show's last entry uses, spelled out in full while the
' label is shortened.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).Switch = "excludedportrange"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).ExecuteOnDBLClick = True
' Delete's excluded-port-range list has its own initializer. Show's entry with the same Switch
' takes InitializeNetshInterfaceIPShowAddressData instead.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).SubCommandsCollection = InitializeNetshInterfaceIPDeleteExcludedPortRangeData()

#End Region

#Region "Netsh Interface IP Set"

' Slot 2 of the top list, Set, the third verb filled inline, with eleven entries below it.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).DisplayName = "Set"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).FullName = "Set Configuration"
' Lower-case set, while Add and Delete above it keep a capital.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).Switch = "set"
' Position 4, like the other inline verbs. All eleven Set entries below take 5, so Set Global
' reads set at 4 and global at 5.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SyntaxPosition = 4
' Index 2 matches slot Item(2) of the top list.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).Index = 2

' Eleven slots, bound 10: Address, Compartment, DNS server, Dyn port range, Global, Interface,
' Help, Neighbors, Route, Sub interface and WINS server.
ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(10)
' 10 + 1 = 11.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Count = 11
' Set's list starts with no selection, reset on each rebuild.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.CurrentlySelectedItemIndex = -1
' The same flag as on the other verb lists.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True

' In the Set list only Help is marked ExecuteOnDBLClick. Every other entry leads to the child list
' its initializer builds.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).Index = 0
' Slot 0, Address. Set's Address entry writes no FullName in this method, unlike the Add, Delete
' and Show address entries.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).DisplayName = "Address"
' Address with a capital, the same keyword text as in Add and Delete.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).Switch = "Address"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SyntaxPosition = 5
' Set's own address initializer, distinct from the Add, Delete and Show ones, so changing it
' affects only this entry.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection = InitializeNetshInterfaceIPSetAddressData()

' Slot 1, Compartment. Show has a matching entry labelled Compartments, with the plural keyword
' compartments.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).Index = 1
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).DisplayName = "Compartment"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).FullName = "Compartment Configuration"
' Singular compartment, where Show's entry uses compartments. Each string is kept as written.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).Switch = "compartment"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SyntaxPosition = 5
' Set's own compartment initializer, apart from InitializeNetshInterfaceIPShowCompartmentsData
' used under Show.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection = InitializeNetshInterfaceIPSetCompartmentData()

' Slot 2, DNS server, with Index 2 following the slot.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).Index = 2
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).DisplayName = "DNS server"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).FullName = "DNS Server Address"
' Lower-case dns, like Show's DNS servers entry and unlike the upper-case DNS in Add and Delete.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).Switch = "dns"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SyntaxPosition = 5
' A DNS-specific initializer, as in Delete. Show's DNS entry reuses the address initializer
' instead.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection = InitializeNetshInterfaceIPSetDNSServerData()

' Slot 3, Dyn port range.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).Index = 3
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).DisplayName = "Dyn port range"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).FullName = "Dynamic Port Range"
' dynamicportrange, spelled out in full. Show uses the same keyword for its Dyn port range entry,
' while Delete's port entry uses excludedportrange.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).Switch = "dynamicportrange"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SyntaxPosition = 5
' Set's own dynamic port range initializer, separate from Show's.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection = InitializeNetshInterfaceIPSetDynPortRangeData()

' Slot 4, Global.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).Index = 4
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).DisplayName = "Global"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).FullName = "Global Configuration"
' global, the same keyword as Show's Global entry, which sits in slot 6 of that list.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).Switch = "global"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SyntaxPosition = 5
' Set's own global initializer. Show's Global entry calls
' InitializeNetshInterfaceIPShowGlobalData.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SubCommandsCollection = InitializeNetshInterfaceIPSetGlobalData()

' Slot 5, Interface.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).Index = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).DisplayName = "Interface"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).FullName = "Interface Configuration"
' Singular interface, while Show's matching entry uses interfaces.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).Switch = "interface"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SyntaxPosition = 5
' Set's own interface initializer.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SubCommandsCollection = InitializeNetshInterfaceIPSetInterfaceData()

' Help sits in slot 6, between Interface and Neighbors. Its Index follows that slot.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).Index = 6
' Apart from its Index, this Help entry sets the same properties to the same values as the Help
' entries in Add and Delete: Help, ?, position 5 and double-click.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).DisplayName = "Help"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).Switch = "?"
' ? at position 5, so the tokens read set 4, ? 5.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).ExecuteOnDBLClick = True

' Slot 7, Neighbors, right after Help.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).Index = 7
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).DisplayName = "Neighbors"
' The same FullName as Add's Neighbors entry, Neighbor Address.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).FullName = "Neighbor Address"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).Switch = "neighbors"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SyntaxPosition = 5
' Set's own neighbors initializer, one of four separate ones in this method.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection = InitializeNetshInterfaceIPSetNeighborsData()

' Slot 8, Route.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).Index = 8
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).DisplayName = "Route"
' Route Parameters is the label here. Add's route entry reads Route Over An Interface and Show's
' reads Route Table Entries.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).FullName = "Route Parameters"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).Switch = "route"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SyntaxPosition = 5
' Set's own route initializer.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection = InitializeNetshInterfaceIPSetRouteData()

' Slot 9, Sub interface.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).Index = 9
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).DisplayName = "Sub interface"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).FullName = "Sub-Interface Configuration"
' subinterface, singular, while Show's matching entry uses subinterfaces.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).Switch = "subinterface"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SyntaxPosition = 5
' Set's own sub-interface initializer, apart from Show's.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SubCommandsCollection = InitializeNetshInterfaceIPSetSubInterfaceData()

' Slot 10 is the last one allowed by the ReDim bound of 10. Another Set entry needs the bound and
' Count raised first.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(10).Index = 10
' WINS server, the last Set entry.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(10).DisplayName = "WINS server"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(10).FullName = "WINS Server Address"
' Lower-case wins, as in Show, while Add and Delete use WINS.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(10).Switch = "wins"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(10).SyntaxPosition = 5
' A WINS-specific initializer, as in Delete, while Show reuses the address initializer for its
' WINS entry.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2).SubCommandsCollection.Item(10).SubCommandsCollection = InitializeNetshInterfaceIPSetWINSServerData()

#End Region

#Region "Netsh Interface IP Show"

' Slot 3 of the top list, Show, whose list is the largest one built here at 23 entries.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).DisplayName = "Show"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).FullName = "Show Information"
' Lower-case show, like set.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).Switch = "show"
' Position 4. All 23 Show entries below take 5, so Show TCP connections reads show at 4 and
' tcpconnections at 5.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SyntaxPosition = 4
' Index 3 matches slot Item(3) of the top list.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).Index = 3

' Twenty-three slots, bound 22, indexes 0 to 22. Excl port range fills the last slot.
ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(22)
' 22 + 1 = 23.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Count = 23
' Show's list starts with no selection, reset on each rebuild.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.CurrentlySelectedItemIndex = -1
' The same flag as on the other verb lists.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True

' Every Show entry except Dyn port range is marked ExecuteOnDBLClick, and every one also gets a
' child list.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).Index = 0
' Slot 0, Addresses. The label is plural while the keyword below is the singular address.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).DisplayName = "Addresses"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).FullName = "IP Address Configurations"
' Lower-case address, unlike the capital Address in Add, Delete and Set.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).Switch = "address"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SyntaxPosition = 5
' Marked to run on double-click and also given a child list on the line below.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).ExecuteOnDBLClick = True
' InitializeNetshInterfaceIPShowAddressData is called again for Configuration, DNS servers,
' Offload, WINS servers and excl port range. A change to that initializer changes all six child
' lists.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection = InitializeNetshInterfaceIPShowAddressData()

' Slot 1, Compartments.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).Index = 1
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).DisplayName = "Compartments"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).FullName = "Compartment Parameters"
' Plural compartments, while Set's entry uses compartment.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).Switch = "compartments"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).ExecuteOnDBLClick = True
' Show's own compartments initializer.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).SubCommandsCollection = InitializeNetshInterfaceIPShowCompartmentsData()

' Slot 2, Configuration. The keyword is the short form config.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).Index = 2
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).DisplayName = "Configuration"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).FullName = "IP Address And Additional Information"
' config is the keyword text placed at position 5, so the tokens read show 4, config 5.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).Switch = "config"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).ExecuteOnDBLClick = True
' Configuration and Addresses take their child lists from the same initializer, each through its
' own call.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).SubCommandsCollection = InitializeNetshInterfaceIPShowAddressData()

' Slot 3, Dest cache, with the same keyword as Delete's Dest cache entry.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).Index = 3
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).DisplayName = "Dest cache"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).FullName = "Destination Cache Entries"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).Switch = "destinationcache"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).ExecuteOnDBLClick = True
' Show's own dest cache initializer, not the one Delete uses.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).SubCommandsCollection = InitializeNetshInterfaceIPShowDestCacheData()

' Slot 4, DNS servers.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4).Index = 4
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4).DisplayName = "DNS servers"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4).FullName = "DNS Server Addresses"
' Lower-case dns, as in Set.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4).Switch = "dns"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4).ExecuteOnDBLClick = True
' Delete and Set call DNS-specific initializers, but this DNS entry reuses
' InitializeNetshInterfaceIPShowAddressData.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4).SubCommandsCollection = InitializeNetshInterfaceIPShowAddressData()

' Slot 5, Dyn port range.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(5).Index = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(5).DisplayName = "Dyn port range"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(5).FullName = "Dynamic Port Range Configuration Parameters"
' The same keyword as Set's Dyn port range entry.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(5).Switch = "dynamicportrange"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(5).SyntaxPosition = 5
' Dyn port range is the one Show entry not marked ExecuteOnDBLClick.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(5).SubCommandsCollection = InitializeNetshInterfaceIPShowDynPortRangeData()


' Slot 6, Global.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(6).Index = 6
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(6).DisplayName = "Global"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(6).FullName = "Global Configuration Parameters"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(6).Switch = "global"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(6).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(6).ExecuteOnDBLClick = True
' Show's own global initializer, distinct from Set's.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(6).SubCommandsCollection = InitializeNetshInterfaceIPShowGlobalData()

' Slot 7, ICMP statistics.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(7).Index = 7
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(7).DisplayName = "ICMP statistics"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(7).FullName = "Internet Control Message Protocol Statistics"
' icmpstats is one run-together word, while the label spells it out.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(7).Switch = "icmpstats"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(7).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(7).ExecuteOnDBLClick = True
' InitializeNetshInterfaceIPShowICMPStatsData is called again for IP net to media, IP stats, TCP
' statistics and UDP statistics. A change to that initializer reaches all five lists.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(7).SubCommandsCollection = InitializeNetshInterfaceIPShowICMPStatsData()

' Slot 8, Interfaces.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(8).Index = 8
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(8).DisplayName = "Interfaces"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(8).FullName = "Interface Parameters"
' Plural interfaces, while Set uses interface.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(8).Switch = "interfaces"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(8).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(8).ExecuteOnDBLClick = True
' Show's own interfaces initializer.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(8).SubCommandsCollection = InitializeNetshInterfaceIPShowInterfacesData()

' Slot 9, IP addresses.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(9).Index = 9
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(9).DisplayName = "IP addresses"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(9).FullName = "Current IP Addresses"
' ipaddresses is distinct from the address keyword in slot 0. The two entries build different
' tokens at position 5.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(9).Switch = "ipaddresses"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(9).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(9).ExecuteOnDBLClick = True
' Show's own IP addresses initializer, not the shared address one.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(9).SubCommandsCollection = InitializeNetshInterfaceIPShowIPAddressesData()

' Slot 10, IP net to media.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(10).Index = 10
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(10).DisplayName = "IP net to media"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(10).FullName = "IP Net-to-Media Mappings"
' ipnettomedia, one word, while the label uses spaces.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(10).Switch = "ipnettomedia"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(10).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(10).ExecuteOnDBLClick = True
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(10).SubCommandsCollection = InitializeNetshInterfaceIPShowICMPStatsData()

' Slot 11, IP stats.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(11).Index = 11
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(11).DisplayName = "IP stats"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(11).FullName = "IP Statistics"
' ipstats, the same pattern as icmpstats, tcpstats and udpstats.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(11).Switch = "ipstats"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(11).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(11).ExecuteOnDBLClick = True
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(11).SubCommandsCollection = InitializeNetshInterfaceIPShowICMPStatsData()

' Slot 12, Joins.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(12).Index = 12
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(12).DisplayName = "Joins"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(12).FullName = "Multicast Groups Joined"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(12).Switch = "joins"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(12).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(12).ExecuteOnDBLClick = True
' Show's own joins initializer.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(12).SubCommandsCollection = InitializeNetshInterfaceIPShowJoinsData()

' Slot 13, Neighbors.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(13).Index = 13
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(13).DisplayName = "Neighbors"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(13).FullName = "Neighbor Cache Entries"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(13).Switch = "neighbors"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(13).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(13).ExecuteOnDBLClick = True
' Show's own neighbors initializer, the fourth separate one in this method.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(13).SubCommandsCollection = InitializeNetshInterfaceIPShowNeighborsData()

' Slot 14, Offload.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(14).Index = 14
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(14).DisplayName = "Offload"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(14).FullName = "Offload Information"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(14).Switch = "offload"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(14).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(14).ExecuteOnDBLClick = True
' Offload takes the shared address initializer rather than one of its own.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(14).SubCommandsCollection = InitializeNetshInterfaceIPShowAddressData()


' Slot 15, Route.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(15).Index = 15
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(15).DisplayName = "Route"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(15).FullName = "Route Table Entries"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(15).Switch = "route"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(15).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(15).ExecuteOnDBLClick = True
' Show's own route initializer, the fourth separate route initializer called here.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(15).SubCommandsCollection = InitializeNetshInterfaceIPShowRouteData()


' Slot 16, Sub interfaces.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(16).Index = 16
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(16).DisplayName = "Sub interfaces"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(16).FullName = "Subinterface Parameters"
' Plural subinterfaces, while Set uses subinterface.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(16).Switch = "subinterfaces"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(16).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(16).ExecuteOnDBLClick = True
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(16).SubCommandsCollection = InitializeNetshInterfaceIPShowSubInterfacesData()


' Slot 17, TCP connections. Unlike TCP statistics in slot 18, it has an initializer of its own.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(17).Index = 17
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(17).DisplayName = "TCP connections"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(17).FullName = "Transmission Control Protocol Connections"
' tcpconnections, one word, so the tokens read show 4, tcpconnections 5.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(17).Switch = "tcpconnections"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(17).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(17).ExecuteOnDBLClick = True
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(17).SubCommandsCollection = InitializeNetshInterfaceIPShowTCPConnData()


' Slot 18, TCP statistics.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(18).Index = 18
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(18).DisplayName = "TCP statistics"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(18).FullName = "Transmission Control Protocol Statistics"
' tcpstats, unlike tcpconnections in the slot above.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(18).Switch = "tcpstats"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(18).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(18).ExecuteOnDBLClick = True
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(18).SubCommandsCollection = InitializeNetshInterfaceIPShowICMPStatsData()

' Slot 19, UDP connections, which has its own initializer as TCP connections does.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(19).Index = 19
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(19).DisplayName = "UDP connections"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(19).FullName = "User Datagram Protocol Connections"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(19).Switch = "udpconnections"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(19).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(19).ExecuteOnDBLClick = True
' Show's own UDP connections initializer.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(19).SubCommandsCollection = InitializeNetshInterfaceIPShowUDPConnData()

' Slot 20, UDP statistics.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(20).Index = 20
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(20).DisplayName = "UDP statistics"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(20).FullName = "User Datagram Protocol Statistics"
' udpstats, alongside tcpstats and ipstats.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(20).Switch = "udpstats"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(20).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(20).ExecuteOnDBLClick = True
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(20).SubCommandsCollection = InitializeNetshInterfaceIPShowICMPStatsData()

' Slot 21, WINS servers.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(21).Index = 21
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(21).DisplayName = "WINS servers"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(21).FullName = "WINS Server Addresses"
' Lower-case wins, as in Set.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(21).Switch = "wins"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(21).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(21).ExecuteOnDBLClick = True
' This WINS entry reuses the address initializer, as the DNS servers entry does, while Delete and
' Set call WINS-specific ones.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(21).SubCommandsCollection = InitializeNetshInterfaceIPShowAddressData()


' Slot 22 is the last one allowed by the ReDim bound of 22. Another Show entry needs the bound and
' Count raised first.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(22).Index = 22
' The label starts in lower case here, while Delete's entry with the same keyword reads Excl port
' range.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(22).DisplayName = "excl port range"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(22).FullName = "Excluded port range"
' excludedportrange, the same keyword Delete's last entry uses.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(22).Switch = "excludedportrange"
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(22).SyntaxPosition = 5
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(22).ExecuteOnDBLClick = True
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3).SubCommandsCollection.Item(22).SubCommandsCollection = InitializeNetshInterfaceIPShowAddressData()


#End Region

#Region " Netsh Interface IP Dump, Reset, Install, Un-install "

' Slots 4 to 8 of the top list are built as whole items and then assigned. The assignment replaces
' everything the slot held, so every property has to be set on the local before the assignment
' line.
Dim dump_ As New MyCommandItem
' Index 4 must match the target slot Item(4) used in the assignment below.
dump_.Index = 4
' Dump sets no FullName, so only the short label is set for it.
dump_.DisplayName = "Dump"
' Lower-case dump, the keyword placed at position 5.
dump_.Switch = "dump"
' Dump, Reset, Help, Install and Uninstall use SyntaxPosition 5, while Add, Delete, Set and Show
' use 4.
dump_.SyntaxPosition = 5
' Dump is marked to run on double-click and, on the next line, gets a child list, so it is both a
' runnable entry and a branch.
dump_.ExecuteOnDBLClick = True
' Dump has a child list and is also marked to run on double-click.
dump_.SubCommandsCollection = InitializeNetshInterfaceIPDumpData()
' This replaces slot 4 as a whole, so all of dump_'s properties are set above this line.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4) = dump_


' Reset is built the same way as Dump: a local item filled first and then assigned whole to slot
' 5.
Dim reset_ As New MyCommandItem
' Index 5 must match the target slot Item(5).
reset_.Index = 5
reset_.DisplayName = "Reset"
' Reset sets a FullName, unlike Dump and Help.
reset_.FullName = "Reset IP Configurations"
' Lower-case reset.
reset_.Switch = "reset"
reset_.SyntaxPosition = 5
' Reset gets a child list like Dump, but unlike Dump it is not marked ExecuteOnDBLClick.
reset_.SubCommandsCollection = InitializeNetshInterfaceIPResetData()
' Slot 5 of the top list receives reset_, whose Index of 5 was set above.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5) = reset_

' Help, Install and Uninstall get no child list here. Their SubCommandsCollection stays as New
' MyCommandItem leaves it.
Dim helpit_ As New MyCommandItem
' Index 6 must match the target slot Item(6).
helpit_.Index = 6
' Help at the top level sets no FullName, like Dump.
helpit_.DisplayName = "Help"
' ? again, at position 5 like the other Help entries outside the DNS and WINS lists.
helpit_.Switch = "?"
helpit_.SyntaxPosition = 5
' Marked to run on double-click with no child list from this method.
helpit_.ExecuteOnDBLClick = True
' This replaces slot 6 with helpit_, whose Index of 6 was set above.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(6) = helpit_

' Install, slot 7, built the same way as Reset and Help.
Dim install_ As New MyCommandItem
' Index 7 must match the target slot Item(7).
install_.Index = 7
install_.DisplayName = "Install"
' The FullName names IPv4 explicitly. The Un-Install entry below uses the same wording.
install_.FullName = "Install The IPv4 Protocol"
' Lower-case install.
install_.Switch = "install"
install_.SyntaxPosition = 5
install_.ExecuteOnDBLClick = True
' This replaces slot 7 with install_.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(7) = install_

' Un-Install, slot 8, the last verb, built as the local unistall_.
Dim unistall_ As New MyCommandItem
' Index 8 must match the target slot Item(8).
unistall_.Index = 8
' The label is written Un-Install with a hyphen, while the keyword below is uninstall with none.
unistall_.DisplayName = "Un-Install"
unistall_.FullName = "Un-install The IPv4 Protocol"
' Lower-case uninstall, the text this entry carries for position 5.
unistall_.Switch = "uninstall"
unistall_.SyntaxPosition = 5
unistall_.ExecuteOnDBLClick = True
' Slot 8 is the last one allowed by the top list's ReDim bound of 8. A tenth verb needs both that
' bound and Count raised first.
NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SubCommandsCollection.Item(8) = unistall_

#End Region

#End Region

    End Function

#End Region

End Module
