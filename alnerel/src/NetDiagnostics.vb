Option Strict Off
Option Explicit On

''' <summary>
''' Holds one function that builds the Netdiag option list as an ordered collection of ten items.
''' Each call fills only local variables and reads the shared group and help background colours, so
''' each call builds the whole list again from scratch.
''' </summary>
Module NetDiagnostics
	'**********************************************************
	'Initializes data for Netdiag
	'**********************************************************
	Public Function InitializeNetDiagnosticsData() As MyCommandItemCollection
		
		Dim mi As MyCommandItem
		' help_mi is filled field by field without InitializeMyCommandItem, so any field not set
		' in the Help block keeps its declared default; InputControlType, for one, is never
		' assigned to it.
		Dim help_mi As MyCommandItem
		Dim mic As MyCommandItemCollection
		' Both counters are increased before each item, so /q gets index 0 and position 2, and
		' Help ends at index 9 and position 11.
		Dim iX As Integer = -1 'First Item Is At index 0
		Dim sX As Integer = 1

		' There are 26 spare slots, 0 to 25; adding more than 26 items before the trim at the end
		' would run past this array.
		mic.Item = New MyCommandItem(25) {}
		' The collection-level fields are set here, before any item is stored, so they don't
		' depend on the item blocks below.
		mic.ExtractDataOfSelectedItemOnly = False
		
		' -1 lies outside the item indexes 0 to 9, so at the start no item is marked as selected.
		mic.CurrentlySelectedItemIndex = -1
		mic.IsEndOfBranch = True
		
		
		'***************************************************************
		
		'********************
		'Netdiag /q
		'********************
		iX = iX + 1 '0
		sX = sX + 1
		' mi is reused for every item, so each block reassigns it from InitializeMyCommandItem
		' instead of carrying over the previous item's fields.
		mi = InitializeMyCommandItem()
		' Index always equals the array slot the item is stored in, so mic.Item(k).Index = k holds
		' for every entry; keep them equal if blocks are reordered.
		mi.Index = iX
		mi.DisplayName = "Quiet Output (errors only)"
		mi.Switch = "/q"
		
		' Switches that take no value, such as /q, /v, /l, /debug, /fix and /DcAccountEnum, use a
		' CheckBox here.
		mi.InputControlType = InputControlTypeEnum.CheckBox
		mi.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		' SyntaxPosition follows the order of the blocks, so moving a block also changes where its
		' switch is placed relative to the others.
		mi.SyntaxPosition = sX
		mic.Item(iX) = mi
		
		
		'********************
		'Netdiag /v
		'********************
		iX = iX + 1 '1
		sX = sX + 1
		mi = InitializeMyCommandItem()
		
		mi.Index = iX
		mi.DisplayName = "Verbose Output"
		mi.Switch = "/v"
		
		mi.InputControlType = InputControlTypeEnum.CheckBox
		mi.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		mi.SyntaxPosition = sX
		mic.Item(iX) = mi
		
		
		'********************
		'Netdiag /l
		'********************
		iX = iX + 1 '2
		sX = sX + 1
		mi = InitializeMyCommandItem()
		
		mi.Index = iX
		mi.DisplayName = "Log Output To NetDiag.log"
		mi.Switch = "/l"
		
		mi.InputControlType = InputControlTypeEnum.CheckBox
		mi.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		mi.SyntaxPosition = sX
		mic.Item(iX) = mi
		
		
		'********************
		'Netdiag /debug
		'********************
		iX = iX + 1 '3
		sX = sX + 1
		mi = InitializeMyCommandItem()
		
		mi.Index = iX
		mi.DisplayName = "Even More Verbose"
		mi.Switch = "/debug"
		
		mi.InputControlType = InputControlTypeEnum.CheckBox
		mi.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		mi.SyntaxPosition = sX
		mic.Item(iX) = mi
		
		
		'********************
		'Netdiag /d:
		'********************
		iX = iX + 1 '4
		sX = sX + 1
		mi = InitializeMyCommandItem()
		
		mi.Index = iX
		mi.DisplayName = "Find DC In This Domain"
		mi.Switch = "/d:"
		' /d:, /test: and /skip: are the only items here that set ConcatenateTextValueToPrevText,
		' and each of their Switch values ends in a colon.
		mi.ConcatenateTextValueToPrevText = True
		
		' /d: takes a typed value, while the plain switches around it use InputControlType 2.
		mi.InputControlType = InputControlTypeEnum.TextBox
		mi.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		' Traced through the counters, /d: gets SyntaxPosition 6, after /q 2, /v 3, /l 4 and
		' /debug 5.
		mi.SyntaxPosition = sX
		mic.Item(iX) = mi
		
		
		'********************
		'Netdiag /fix
		'********************
		iX = iX + 1 '5
		sX = sX + 1
		mi = InitializeMyCommandItem()
		
		mi.Index = iX
		mi.DisplayName = "Fix"
		mi.Switch = "/fix"
		
		mi.InputControlType = InputControlTypeEnum.CheckBox
		mi.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		mi.SyntaxPosition = sX
		mic.Item(iX) = mi
		
		
		
		'********************
		'Netdiag /DcAccountEnum
		'********************
		
		iX = iX + 1 '6
		sX = sX + 1
		mi = InitializeMyCommandItem()
		
		mi.Index = iX
		mi.DisplayName = "Enumerate DC Machine Accounts"
		mi.Switch = "/DcAccountEnum"
		
		mi.InputControlType = InputControlTypeEnum.CheckBox
		mi.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		mi.SyntaxPosition = sX
		mic.Item(iX) = mi
		
		
		'********************
		'Netdiag /test
		'********************
		iX = iX + 1 '7 Netdiag Test Command
		' /test: takes slot 7 and SyntaxPosition 9.
		sX = sX + 1
		mi = InitializeMyCommandItem()
		mi.Index = iX
		mi.DisplayName = "Run Only This Test"
		mi.Switch = "/test:"
		'========Begin MyComboBoxItemStruct
		mi.ComboBoxItems.Count = 25
		' Count is assigned just before this ReDim, which takes its upper bound from Count - 1 =
		' 24, so slots 0 to 24 exactly fit the 25 entries filled below; a new test needs Count
		' raised and a new slot filled, or ReDim leaves an empty entry or the extra assignment
		' runs out of range.
		ReDim mi.ComboBoxItems.Item(mi.ComboBoxItems.Count - 1)
		' Each combo entry pairs the text shown to the user (DisplayName) with the token that is
		' used in the command (Switch).
		mi.ComboBoxItems.Item(0).DisplayName = "Autonet address Test"
		mi.ComboBoxItems.Item(0).Switch = "Autonet"
		mi.ComboBoxItems.Item(1).DisplayName = "Bindings Test"
		mi.ComboBoxItems.Item(1).Switch = "Bindings"
		mi.ComboBoxItems.Item(2).DisplayName = "DC discovery Test"
		mi.ComboBoxItems.Item(2).Switch = "DsGetDc"
		mi.ComboBoxItems.Item(3).DisplayName = "DC list Test"
		mi.ComboBoxItems.Item(3).Switch = "DcList"
		mi.ComboBoxItems.Item(4).DisplayName = "Default gateway Test"
		mi.ComboBoxItems.Item(4).Switch = "DefGw"
		mi.ComboBoxItems.Item(5).DisplayName = "DNS Test"
		mi.ComboBoxItems.Item(5).Switch = "DNS"
		mi.ComboBoxItems.Item(6).DisplayName = "Domain membership Test"
		mi.ComboBoxItems.Item(6).Switch = "Member"
		mi.ComboBoxItems.Item(7).DisplayName = "IP config Test"
		mi.ComboBoxItems.Item(7).Switch = "IpConfig"
		mi.ComboBoxItems.Item(8).DisplayName = "IP loopback ping Test"
		mi.ComboBoxItems.Item(8).Switch = "IpLoopBk"
		mi.ComboBoxItems.Item(9).DisplayName = "IPX Test"
		mi.ComboBoxItems.Item(9).Switch = "IPX"
		mi.ComboBoxItems.Item(10).DisplayName = "IP Security Test"
		mi.ComboBoxItems.Item(10).Switch = "IPSec"
		mi.ComboBoxItems.Item(11).DisplayName = "Kerberos Test"
		mi.ComboBoxItems.Item(11).Switch = "Kerberos"
		mi.ComboBoxItems.Item(12).DisplayName = "LDAP Test"
		mi.ComboBoxItems.Item(12).Switch = "Ldap"
		mi.ComboBoxItems.Item(13).DisplayName = "Modem diagnostics Test"
		mi.ComboBoxItems.Item(13).Switch = "Modem"
		mi.ComboBoxItems.Item(14).DisplayName = "NetBT name Test"
		mi.ComboBoxItems.Item(14).Switch = "NbtNm"
		mi.ComboBoxItems.Item(15).DisplayName = "NetBT transports Test"
		mi.ComboBoxItems.Item(15).Switch = "NetBTTransports"
		mi.ComboBoxItems.Item(16).DisplayName = "Netcard queries Test"
		mi.ComboBoxItems.Item(16).Switch = "NDIS"
		mi.ComboBoxItems.Item(17).DisplayName = "Netstat information Test"
		mi.ComboBoxItems.Item(17).Switch = "Netstat"
		mi.ComboBoxItems.Item(18).DisplayName = "Netware Test"
		mi.ComboBoxItems.Item(18).Switch = "Netware"
		mi.ComboBoxItems.Item(19).DisplayName = "Redir and Browser Test"
		mi.ComboBoxItems.Item(19).Switch = "Browser"
		mi.ComboBoxItems.Item(20).DisplayName = "Routing table Test"
		mi.ComboBoxItems.Item(20).Switch = "Route"
		mi.ComboBoxItems.Item(21).DisplayName = "Trust relationship Test"
		mi.ComboBoxItems.Item(21).Switch = "Trust"
		mi.ComboBoxItems.Item(22).DisplayName = "WAN configuration Test"
		mi.ComboBoxItems.Item(22).Switch = "WAN"
		mi.ComboBoxItems.Item(23).DisplayName = "WINS service Test"
		mi.ComboBoxItems.Item(23).Switch = "WINS"
		mi.ComboBoxItems.Item(24).DisplayName = "Winsock Test"
		mi.ComboBoxItems.Item(24).Switch = "Winsock"
		'========End MyComboBoxItemStruct
		
		mi.ConcatenateTextValueToPrevText = True
		
		' TextAndComboBox is the control type used by both items that carry a ComboBoxItems list.
		mi.InputControlType = InputControlTypeEnum.TextAndComboBox
		' The group 2 colour sets /test: and /skip: apart from the plain switches.
		mi.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
		mi.SyntaxPosition = sX
		mic.Item(iX) = mi
		
		
		'********************
		'Netdiag /skip
		'********************
		iX = iX + 1 '8 Netdiag Skip Command
		' /skip: takes slot 8 and SyntaxPosition 10.
		sX = sX + 1
		mi = InitializeMyCommandItem()
		
		mi.Index = iX
		mi.DisplayName = "Skip This Test"
		mi.Switch = "/skip:"
		
		'========Begin MyComboBoxItemStruct
		mi.ComboBoxItems.Count = 22
		' Here Count - 1 = 21 gives slots 0 to 21 for 22 entries; this list matches the /test:
		' list except that it has no Member, NetBTTransports or NDIS entry, so its indexes shift
		' from Member onward (IpConfig is 7 under /test: but 6 here).
		ReDim mi.ComboBoxItems.Item(mi.ComboBoxItems.Count - 1)
		mi.ComboBoxItems.Item(0).DisplayName = "Autonet address Test"
		mi.ComboBoxItems.Item(0).Switch = "Autonet"
		mi.ComboBoxItems.Item(1).DisplayName = "Bindings Test"
		mi.ComboBoxItems.Item(1).Switch = "Bindings"
		mi.ComboBoxItems.Item(2).DisplayName = "DC discovery Test"
		mi.ComboBoxItems.Item(2).Switch = "DsGetDc"
		mi.ComboBoxItems.Item(3).DisplayName = "DC list Test"
		mi.ComboBoxItems.Item(3).Switch = "DcList"
		mi.ComboBoxItems.Item(4).DisplayName = "Default gateway Test"
		mi.ComboBoxItems.Item(4).Switch = "DefGw"
		mi.ComboBoxItems.Item(5).DisplayName = "DNS Test"
		mi.ComboBoxItems.Item(5).Switch = "DNS"
		mi.ComboBoxItems.Item(6).DisplayName = "IP config Test"
		mi.ComboBoxItems.Item(6).Switch = "IpConfig"
		mi.ComboBoxItems.Item(7).DisplayName = "IP loopback ping Test"
		mi.ComboBoxItems.Item(7).Switch = "IpLoopBk"
		mi.ComboBoxItems.Item(8).DisplayName = "IPX Test"
		mi.ComboBoxItems.Item(8).Switch = "IPX"
		mi.ComboBoxItems.Item(9).DisplayName = "IP Security Test"
		mi.ComboBoxItems.Item(9).Switch = "IPSec"
		mi.ComboBoxItems.Item(10).DisplayName = "Kerberos Test"
		mi.ComboBoxItems.Item(10).Switch = "Kerberos"
		mi.ComboBoxItems.Item(11).DisplayName = "LDAP Test"
		mi.ComboBoxItems.Item(11).Switch = "Ldap"
		mi.ComboBoxItems.Item(12).DisplayName = "Modem diagnostics Test"
		mi.ComboBoxItems.Item(12).Switch = "Modem"
		mi.ComboBoxItems.Item(13).DisplayName = "NetBT name Test"
		mi.ComboBoxItems.Item(13).Switch = "NbtNm"
		mi.ComboBoxItems.Item(14).DisplayName = "Netstat information Test"
		mi.ComboBoxItems.Item(14).Switch = "Netstat"
		mi.ComboBoxItems.Item(15).DisplayName = "Netware Test"
		mi.ComboBoxItems.Item(15).Switch = "Netware"
		mi.ComboBoxItems.Item(16).DisplayName = "Redir and Browser Test"
		mi.ComboBoxItems.Item(16).Switch = "Browser"
		mi.ComboBoxItems.Item(17).DisplayName = "Routing table Test"
		mi.ComboBoxItems.Item(17).Switch = "Route"
		mi.ComboBoxItems.Item(18).DisplayName = "Trust relationship Test"
		mi.ComboBoxItems.Item(18).Switch = "Trust"
		mi.ComboBoxItems.Item(19).DisplayName = "WAN configuration Test"
		mi.ComboBoxItems.Item(19).Switch = "WAN"
		mi.ComboBoxItems.Item(20).DisplayName = "WINS service Test"
		mi.ComboBoxItems.Item(20).Switch = "WINS"
		mi.ComboBoxItems.Item(21).DisplayName = "Winsock Test"
		mi.ComboBoxItems.Item(21).Switch = "Winsock"
		'========End MyComboBoxItemStruct
		
		mi.ConcatenateTextValueToPrevText = True
		
		mi.InputControlType = InputControlTypeEnum.TextAndComboBox
		mi.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
		mi.SyntaxPosition = sX
		mic.Item(iX) = mi
		
		'   End of Special Items
		
		'******************************************************************************************
		'    Help
		'******************************************************************************************
		iX = iX + 1 '9
		sX = sX + 1
		' Help takes iX = 9 and SyntaxPosition 11, the highest of both counters, so it is the last
		' item stored before the trim.
		help_mi.Index = iX
		help_mi.DisplayName = "Help"
		help_mi.Switch = "/?"
		' Within this list, only Help sets ExecuteOnDBLClick and IsHelpItem.
		help_mi.ExecuteOnDBLClick = True
		help_mi.PermanentBgColor = globalHelpItemBackgroundColoR_
		help_mi.IsHelpItem = True
		help_mi.SyntaxPosition = sX
		' Because Help fills the highest slot used, the trim below keeps exactly the ten filled
		' slots and drops spare slots 10 to 25; a new item must raise iX before this block, or the
		' trim cuts it off.
		mic.Item(iX) = help_mi
		
		' This trims the array to iX + 1 = 10 items, and Preserve keeps the entries already
		' filled.
		ReDim Preserve mic.Item(iX)
		' Count must equal the trimmed length, or readers would index past the end or miss items.
		mic.Count = iX + 1
		
		' Assigning to the function name sets the return value, and the function ends right after,
		' so all changes to mic must come before this line.
		InitializeNetDiagnosticsData = mic
	End Function
End Module
