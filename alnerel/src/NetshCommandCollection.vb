' Builds the tree of netsh remote-access commands that the program presents, one module per node.
' Each function returns a MyCommandItemCollection whose items describe one token of the command
' line. A parent item links to its children by storing the child initializer's result in
' SubCommandsCollection, so calling a node's initializer builds its whole subtree. SyntaxPosition
' places each token in the assembled command. The fixed nodes hard-code it, while the demand-dial
' nodes derive it from the shared counter globalNextSyntaxPosition_, so their results depend on
' the counter's value and on the order the initializers run.
Option Strict Off
Option Explicit On

Module RemoteAccess_AAAA_Show_AuthServer

    ''' <summary>
    ''' Builds the end-of-branch form for showing authentication servers: an optional free-text name
    ''' field and a help entry. Name is placed at 6, one past the authserv token at 5 in the Show
    ''' menu, and Help at 7.
    ''' </summary>
    Function InitializeNetshRemoteAccessAAAAShowAuthServerData() As MyCommandItemCollection
        ' The collection is declared without New and filled field by field, which works because it
        ' is a structure. It starts with default fields and is handed back to the caller as a
        ' copy.
        Dim nca As MyCommandItemCollection
        ' Count is kept equal to the array length: New MyCommandItem(1) {} has upper bound 1,
        ' giving two slots for Name and Help.
        nca.Count = 2
        nca.Item = New MyCommandItem(1) {}
        ' Input forms in this file set this False together with IsEndOfBranch True, while the menu
        ' collections, whose items link to sub-collections or run alone, set it True.
        nca.ExtractDataOfSelectedItemOnly = False
        nca.IsEndOfBranch = True
        ' -1 lies outside the 0-based item range, so no item starts selected.
        nca.CurrentlySelectedItemIndex = -1
        nca.ParentName = "Netsh RemoteAccess AAAA Show AuthServer"

        ' qa and ma are separate variables, each used once, so no field set on one leaks into the
        ' other.
        Dim qa, ma As MyCommandItem

        ma.DisplayName = "Name"
        ma.Switch = "name="
        ' Index mirrors the array slot the item is stored in, 0 here.
        ma.Index = 0
        ma.InputControlType = InputControlTypeEnum.TextBox
        ma.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ma.AutoQuote = True
        ma.ConcatenateTextValueToPrevText = True
        ma.SyntaxPosition = 6
        ' Storing the structure copies it into the slot, so later changes to ma would not reach
        ' nca.Item(0).
        nca.Item(0) = ma

        'DoNotComment
        qa.Index = 1
        qa.DisplayName = "Help"
        qa.Switch = "/?"
        qa.ExecuteOnDBLClick = True
        qa.PermanentBgColor = globalHelpItemBackgroundColoR_
        qa.IsHelpItem = True
        qa.SyntaxPosition = 7
        nca.Item(1) = qa

        ' Assigning to the function name sets the return value; the caller receives a copy of the
        ' filled structure.
        InitializeNetshRemoteAccessAAAAShowAuthServerData = nca

    End Function
End Module

Module RemoteAccess_AAAA_Show

    ''' <summary>
    ''' Builds the Show menu under AAAA: five query tokens plus Help, all at position 5. Acct server
    ''' and Auth server both run on double-click and also carry sub-forms, so they can either be run
    ''' directly or expanded.
    ''' </summary>
    Function InitializeNetshRemoteAccessAAAAShowData() As MyCommandItemCollection
        Dim nca As MyCommandItemCollection
        ' Upper bound 5 gives six slots, matching Count.
        nca.Item = New MyCommandItem(5) {}
        nca.Count = 6
        nca.ExtractDataOfSelectedItemOnly = True
        nca.CurrentlySelectedItemIndex = -1
        nca.ParentName = "Netsh RemoteAccess AAAA Show"

        'DoNotComment
        nca.Item(0).DisplayName = "Accounting"
        ' Fields are written straight into the array element; with a structure array this updates
        ' the stored item rather than a temporary copy.
        nca.Item(0).FullName = "Current Accounting Provider"
        nca.Item(0).Switch = "acco"
        nca.Item(0).SyntaxPosition = 5
        nca.Item(0).Index = 0
        nca.Item(0).ExecuteOnDBLClick = True

        'DoNotComment
        nca.Item(1).DisplayName = "Acct server"
        nca.Item(1).FullName = "RADIUS Server(s) used for Accounting"
        nca.Item(1).Switch = "acctserv"
        nca.Item(1).SyntaxPosition = 5
        nca.Item(1).Index = 1
        nca.Item(1).ExecuteOnDBLClick = True
        ' Calling the child initializer here builds the whole acctserv subtree at the moment this
        ' menu is built.
        nca.Item(1).SubCommandsCollection = InitializeNetshRemoteAccessAAAAShowAcctServerData()

        'DoNotComment
        nca.Item(2).DisplayName = "Authentication"
        nca.Item(2).FullName = "Current Authentication Provider"
        nca.Item(2).Switch = "authe"
        nca.Item(2).SyntaxPosition = 5
        nca.Item(2).Index = 2
        nca.Item(2).ExecuteOnDBLClick = True

        'DoNotComment
        nca.Item(3).DisplayName = "Auth server"
        nca.Item(3).FullName = "RADIUS Server(s) used for Authentication"
        nca.Item(3).Switch = "authserv"
        nca.Item(3).SyntaxPosition = 5
        nca.Item(3).Index = 3
        nca.Item(3).ExecuteOnDBLClick = True
        ' Expands into the name form built above, whose first field sits at 6, one past this
        ' item's 5.
        nca.Item(3).SubCommandsCollection = InitializeNetshRemoteAccessAAAAShowAuthServerData()

        'DoNotComment
        nca.Item(4).DisplayName = "IPSec policy"
        nca.Item(4).FullName = "IPSecurity Policy for L2TP Connection"
        nca.Item(4).Switch = "ipsecpolicy"
        nca.Item(4).SyntaxPosition = 5
        nca.Item(4).Index = 4
        nca.Item(4).ExecuteOnDBLClick = True

        'DoNotComment
        nca.Item(5).DisplayName = "Help"
        nca.Item(5).Switch = "?"
        nca.Item(5).SyntaxPosition = 5
        nca.Item(5).Index = 5
        nca.Item(5).ExecuteOnDBLClick = True

        InitializeNetshRemoteAccessAAAAShowData = nca

    End Function
End Module

Module RemoteAccess_AAAA

    ''' <summary>
    ''' Builds the top AAAA menu: Add, Delete, Dump, Set, Show and Help at position 4, with Add,
    ''' Delete, Set and Show each holding a sub-menu. Every child initializer runs during this call,
    ''' so the whole AAAA branch exists once it returns.
    ''' </summary>
    Function InitializeNetshRemoteAccessAAAAData() As MyCommandItemCollection
        Dim nca As MyCommandItemCollection
        nca.Item = New MyCommandItem(5) {}
        nca.Count = 6
        nca.ExtractDataOfSelectedItemOnly = True
        nca.CurrentlySelectedItemIndex = -1
        nca.ParentName = "Netsh RemoteAccess"

        'DoNotComment
        nca.Item(0).DisplayName = "Add"
        nca.Item(0).FullName = "Add Configuration Entry"
        nca.Item(0).Switch = "add"
        nca.Item(0).SyntaxPosition = 4
        nca.Item(0).Index = 0
        '************NOTE: This item execute on DBL CLK for this Item is disabled...' We will show it again when
        '************the following sub items are added to the tree as subitems of this item
        nca.Item(0).SubCommandsCollection = InitializeNetshRemoteAccessAAAAAddData()

        'DoNotComment
        nca.Item(1).DisplayName = "Delete"
        nca.Item(1).FullName = "Delete Configuration Entry"
        nca.Item(1).Switch = "delete"
        nca.Item(1).SyntaxPosition = 4
        nca.Item(1).Index = 1
        '************NOTE: This execute on DBL CLK for this Item is disabled...' We will show it again when
        '************the following sub item is added to the tree as subitem of this item
        nca.Item(1).SubCommandsCollection = InitializeNetshRemoteAccessAAAADeleteData()

        'DoNotComment
        nca.Item(2).DisplayName = "Dump"
        nca.Item(2).FullName = "Display Configuration Script"
        nca.Item(2).Switch = "dump"
        nca.Item(2).SyntaxPosition = 4
        nca.Item(2).Index = 2
        ' Dump has no sub-collection and is the only entry besides Help in this menu that runs on
        ' double-click.
        nca.Item(2).ExecuteOnDBLClick = True


        'DoNotComment
        nca.Item(3).DisplayName = "Set"
        nca.Item(3).FullName = "Set Configuration Entry"
        nca.Item(3).Switch = "set"
        nca.Item(3).SyntaxPosition = 4
        nca.Item(3).Index = 3
        ' Add, Delete, Set and Show leave ExecuteOnDBLClick at its default, so they only open
        ' their sub-menus.
        nca.Item(3).SubCommandsCollection = InitializeNetshRemoteAccessAAAASetData()

        'DoNotComment
        nca.Item(4).DisplayName = "Show"
        nca.Item(4).FullName = "Show Information"
        nca.Item(4).Switch = "show"
        nca.Item(4).SyntaxPosition = 4
        nca.Item(4).Index = 4
        ' Show links to the collection from InitializeNetshRemoteAccessAAAAShowData, whose items
        ' sit one position deeper at 5.
        nca.Item(4).SubCommandsCollection = InitializeNetshRemoteAccessAAAAShowData()

        'DoNotComment
        nca.Item(5).DisplayName = "Help"
        nca.Item(5).Switch = "?"
        nca.Item(5).SyntaxPosition = 4
        nca.Item(5).Index = 5
        nca.Item(5).ExecuteOnDBLClick = True


        InitializeNetshRemoteAccessAAAAData = nca

    End Function
End Module

Module RemoteAccess_AppleTalk_Set_Access

    ''' <summary>
    ''' Builds the form for setting AppleTalk access: one required mode field offering All or Server
    ''' Only, plus Help.
    ''' </summary>
    Function InitializeNetshRemoteAccessAppleTalkSetAccessData() As MyCommandItemCollection
        Dim nca As MyCommandItemCollection
        nca.Count = 2
        nca.Item = New MyCommandItem(1) {}
        nca.ExtractDataOfSelectedItemOnly = False
        nca.IsEndOfBranch = True
        nca.CurrentlySelectedItemIndex = -1
        nca.ParentName = "Netsh ras AppleTalk Set Access"

        Dim qa, ma As MyCommandItem

        ma.Index = 0
        ma.DisplayName = "Mode"
        ma.Switch = "mode="
        ' TextAndComboBox pairs a text entry with the fixed choices below; each choice pairs a
        ' shown label with the switch value it stands for.
        ma.InputControlType = InputControlTypeEnum.TextAndComboBox
        ma.AutoQuote = True
        ' The combo's Count and its array must agree: two options, upper bound 1.
        ma.ComboBoxItems.Count = 2
        ma.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        ma.ComboBoxItems.Item(0).DisplayName = "All"
        ma.ComboBoxItems.Item(0).Switch = "all"
        ma.ComboBoxItems.Item(1).DisplayName = "Server Only"
        ma.ComboBoxItems.Item(1).Switch = "serveronly"
        ' Mode is marked required, unlike the optional name field in the AuthServer form.
        ma.IsRequired = True
        ma.ConcatenateTextValueToPrevText = True
        ma.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ma.SyntaxPosition = 7
        nca.Item(0) = ma

        'DoNotComment
        qa.Index = 1
        qa.DisplayName = "Help"
        qa.Switch = "/?"
        qa.ExecuteOnDBLClick = True
        qa.PermanentBgColor = globalHelpItemBackgroundColoR_
        qa.IsHelpItem = True
        qa.SyntaxPosition = 8
        nca.Item(1) = qa

        InitializeNetshRemoteAccessAppleTalkSetAccessData = nca

    End Function
End Module

Module RemoteAccess_AppleTalk_Set_Negotiation

    ''' <summary>
    ''' Same layout and positions as the access form, but the mode choices are Allow and Deny.
    ''' </summary>
    Function InitializeNetshRemoteAccessAppleTalkSetNegotiationData() As MyCommandItemCollection
        Dim nca As MyCommandItemCollection
        nca.Count = 2
        nca.Item = New MyCommandItem(1) {}
        nca.ExtractDataOfSelectedItemOnly = False
        nca.IsEndOfBranch = True
        nca.CurrentlySelectedItemIndex = -1
        nca.ParentName = "Netsh RemoteAccess AppleTalk Set Negotiation"

        Dim qa, ma As MyCommandItem

        ma.Index = 0
        ma.DisplayName = "Mode"
        ma.Switch = "mode="
        ma.InputControlType = InputControlTypeEnum.TextAndComboBox
        ma.AutoQuote = True
        ma.ComboBoxItems.Count = 2
        ma.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        ma.ComboBoxItems.Item(0).DisplayName = "Allow"
        ma.ComboBoxItems.Item(0).Switch = "allow"
        ma.ComboBoxItems.Item(1).DisplayName = "Deny"
        ma.ComboBoxItems.Item(1).Switch = "deny"
        ma.IsRequired = True
        ma.ConcatenateTextValueToPrevText = True
        ma.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ma.SyntaxPosition = 7
        nca.Item(0) = ma

        'DoNotComment
        qa.Index = 1
        qa.DisplayName = "Help"
        qa.Switch = "/?"
        qa.ExecuteOnDBLClick = True
        qa.PermanentBgColor = globalHelpItemBackgroundColoR_
        qa.IsHelpItem = True
        qa.SyntaxPosition = 8
        nca.Item(1) = qa

        InitializeNetshRemoteAccessAppleTalkSetNegotiationData = nca

    End Function
End Module

Module RemoteAccess_AppleTalk_Set

    ''' <summary>
    ''' Builds the AppleTalk Set menu. Access and Negotiation each open a mode form and, setting no
    ''' ExecuteOnDBLClick, do not run on double-click; Help does.
    ''' </summary>
    Function InitializeNetshRemoteAccessAppleTalkSetData() As MyCommandItemCollection
        Dim nca As MyCommandItemCollection
        nca.Item = New MyCommandItem(2) {}
        nca.Count = 3
        nca.ExtractDataOfSelectedItemOnly = True
        nca.CurrentlySelectedItemIndex = -1
        nca.ParentName = "Netsh RemoteAccess AppleTalk Set"

        'DoNotComment
        nca.Item(0).DisplayName = "Access"
        nca.Item(0).Switch = "access"
        nca.Item(0).SyntaxPosition = 6
        nca.Item(0).Index = 0
        nca.Item(0).SubCommandsCollection = InitializeNetshRemoteAccessAppleTalkSetAccessData()

        'DoNotComment
        nca.Item(1).DisplayName = "Negotiation"
        nca.Item(1).Switch = "negotiation"
        nca.Item(1).SyntaxPosition = 6
        nca.Item(1).Index = 1
        nca.Item(1).SubCommandsCollection = InitializeNetshRemoteAccessAppleTalkSetNegotiationData()

        'DoNotComment
        nca.Item(2).DisplayName = "Help"
        nca.Item(2).Switch = "?"
        nca.Item(2).SyntaxPosition = 5
        nca.Item(2).Index = 2
        nca.Item(2).ExecuteOnDBLClick = True

        InitializeNetshRemoteAccessAppleTalkSetData = nca

    End Function
End Module

Module RemoteAccess_AppleTalk_Show

    ''' <summary>
    ''' Builds the AppleTalk Show menu with one runnable Configuration entry and Help.
    ''' </summary>
    Function InitializeNetshRemoteAccessAppleTalkShowData() As MyCommandItemCollection
        Dim nca As MyCommandItemCollection
        nca.Item = New MyCommandItem(1) {}
        nca.Count = 2
        nca.ExtractDataOfSelectedItemOnly = True
        nca.CurrentlySelectedItemIndex = -1
        nca.ParentName = "Netsh RemoteAccess AppleTalk Show"

        'DoNotComment
        nca.Item(0).DisplayName = "Configuration"
        nca.Item(0).Switch = "config"
        nca.Item(0).SyntaxPosition = 6
        nca.Item(0).Index = 0
        nca.Item(0).ExecuteOnDBLClick = True
        ' Config has no sub-collection and is flagged IsLeaf together with ExecuteOnDBLClick.
        nca.Item(0).IsLeaf = True

        'DoNotComment
        nca.Item(1).DisplayName = "Help"
        nca.Item(1).Switch = "?"
        nca.Item(1).SyntaxPosition = 5
        nca.Item(1).Index = 1
        nca.Item(1).ExecuteOnDBLClick = True

        InitializeNetshRemoteAccessAppleTalkShowData = nca

    End Function
End Module

Module RemoteAccess_AppleTalk

    ''' <summary>
    ''' Builds the AppleTalk top menu: Dump runs directly, Set and Show open sub-menus, and Help
    ''' follows, all built in this one call.
    ''' </summary>
    Function InitializeNetshRemoteAccessAppleTalkData() As MyCommandItemCollection
        Dim nca As MyCommandItemCollection
        nca.Item = New MyCommandItem(3) {}
        nca.Count = 4
        nca.ExtractDataOfSelectedItemOnly = True
        nca.CurrentlySelectedItemIndex = -1
        nca.ParentName = "Netsh RemoteAccess"

        'DoNotComment
        nca.Item(0).DisplayName = "Dump"
        nca.Item(0).FullName = "Display Configuration Script"
        nca.Item(0).Switch = "dump"
        nca.Item(0).SyntaxPosition = 4
        nca.Item(0).Index = 0
        nca.Item(0).ExecuteOnDBLClick = True
        nca.Item(0).IsLeaf = True

        'DoNotComment
        nca.Item(1).DisplayName = "Set"
        nca.Item(1).FullName = "Set Configuration Information"
        nca.Item(1).Switch = "set"
        nca.Item(1).SyntaxPosition = 4
        nca.Item(1).Index = 1
        ''************NOTE: This execute on DBL CLK for this Item is disabled...' We will show it again when
        '************the following sub item is added to the tree as subitem of this item
        nca.Item(1).SubCommandsCollection = InitializeNetshRemoteAccessAppleTalkSetData()

        'DoNotComment
        nca.Item(2).DisplayName = "Show"
        nca.Item(2).FullName = "Show Information"
        nca.Item(2).Switch = "show"
        nca.Item(2).SyntaxPosition = 4
        nca.Item(2).Index = 2
        nca.Item(2).SubCommandsCollection = InitializeNetshRemoteAccessAppleTalkShowData()

        'DoNotComment
        nca.Item(3).DisplayName = "Help"
        nca.Item(3).Switch = "?"
        nca.Item(3).SyntaxPosition = 5
        nca.Item(3).Index = 3
        nca.Item(3).ExecuteOnDBLClick = True


        InitializeNetshRemoteAccessAppleTalkData = nca

    End Function
End Module


Module RemoteAccess_DemandDial_Add


    ''' <summary>
    ''' Builds the demand-dial Add menu with positions taken from the shared counter instead of
    ''' fixed numbers. With the counter at G on entry, it becomes G+1 and Interface is placed at
    ''' G+1. The Interface form's initializer then raises the counter to G+2 and lays out its fields
    ''' from G+3 to G+9. The reset before Help puts the counter back to G+1, so Help also sits at
    ''' G+1 and the counter leaves one above where it came in.
    ''' </summary>
    Function InitializeNetshRemoteAccessDemandDialAddData() As MyCommandItemCollection
        Dim nca As MyCommandItemCollection
        nca.ExtractDataOfSelectedItemOnly = True
        nca.CurrentlySelectedItemIndex = -1

        ' i is the last filled slot; starting at -1 makes the first increment land on slot 0.
        Dim i As Integer
        i = -1

        ' Raise the shared counter once and keep it in j, so every item of this menu shares one
        ' position.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1

        Dim j As Integer
        j = globalNextSyntaxPosition_

        i = i + 1
        globalNextSyntaxPosition_ = j
        ' ReDim Preserve grows the array to i+1 slots and keeps the items already written, so each
        ' block adds one slot without touching earlier ones.
        ReDim Preserve nca.Item(i)
        nca.Item(i).DisplayName = "Interface"
        nca.Item(i).FullName = "New Demand Dial Interface"
        nca.Item(i).SyntaxPosition = j
        nca.Item(i).Switch = "interface"
        nca.Item(i).Index = i
        ' The child call raises the shared counter as a side effect, which is why the counter is
        ' set back to j before the next item.
        nca.Item(i).SubCommandsCollection = InitializeNetshRemoteAccessDemandDialAddInterfaceData()

        i = i + 1
        ' Restores the counter to this menu's position after the Interface initializer raised it,
        ' so Help and the caller see j rather than the child's value.
        globalNextSyntaxPosition_ = j
        ReDim Preserve nca.Item(i)
        nca.Item(i).DisplayName = "Help"
        nca.Item(i).SyntaxPosition = j
        nca.Item(i).Switch = "?"
        nca.Item(i).Index = i
        nca.Item(i).ExecuteOnDBLClick = True
        ' Count is derived from the last slot: i is 1 after Help, so Count becomes 2.
        nca.Count = i + 1

        'DoNotComment

        InitializeNetshRemoteAccessDemandDialAddData = nca

    End Function
End Module

Module RemoteAccess_DemandDial_Add_Interface


    ''' <summary>
    ''' Builds the form of fields for adding a demand-dial interface: name, type, remote host, VPN
    ''' device, dial-out user and password, then Help, each appended one slot at a time. It raises
    ''' the shared counter by one on entry but numbers its fields from the local copy j. With the
    ''' counter at P on entry, the fields take P+2 through P+8 and the counter is left at P+1.
    ''' </summary>
    Function InitializeNetshRemoteAccessDemandDialAddInterfaceData() As MyCommandItemCollection
        Dim nca As MyCommandItemCollection
        Dim ma As MyCommandItem
        nca.ExtractDataOfSelectedItemOnly = False
        nca.IsEndOfBranch = True
        nca.CurrentlySelectedItemIndex = -1

        Dim i As Integer
        i = -1

        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1

        Dim j As Integer
        j = globalNextSyntaxPosition_

        ' Each field block starts by reassigning ma, which replaces every field of the reused
        ' structure, so settings made for an earlier field such as DependencyPolicies or combo
        ' choices do not carry over.
        ma = InitializeMyCommandItem()
        i = i + 1
        ' j is incremented before use, so the first field sits two above the counter's value on
        ' entry, not one.
        j = j + 1
        ma.Index = i
        ma.DisplayName = "Name"
        ma.Switch = "name="

        ma.SharedValuesGroupIndex = 49
        ma.InputControlType = InputControlTypeEnum.TextBox
        ma.IsRequired = True
        ma.AutoQuote = True
        ma.ConcatenateTextValueToPrevText = True
        ma.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ma.SyntaxPosition = j
        ' The slot is added only after ma is complete, and the assignment copies the finished
        ' structure into it.
        ReDim Preserve nca.Item(i)
        nca.Item(i) = ma


        ma = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        ma.Index = i
        ma.DisplayName = "Type"
        ma.Switch = "type="
        ma.InputControlType = InputControlTypeEnum.TextAndComboBox
        ma.IsRequired = True
        ' This first call, with both arguments True, runs before any option and its result is
        ' discarded. Each option then takes its index from a call with both False, so option
        ' indices follow the order of these calls.
        IncrementComboIndex(True, True)
        SetComboBoxData(ma.ComboBoxItems, "Virtual Private Network", "vpn", IncrementComboIndex(False, False))
        SetComboBoxData(ma.ComboBoxItems, "Dial Up", "dialup", IncrementComboIndex(False, False))
        ma.ConcatenateTextValueToPrevText = True
        ma.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ma.SyntaxPosition = j
        ReDim Preserve nca.Item(i)
        nca.Item(i) = ma


        ma = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        ma.Index = i
        ma.DisplayName = "Remote Computer Host Name/IP"
        'If the Type Item is chosen, then we are showing this item under Type
        ma.Switch = "host="
        ' The type=vpn part of this dependency matches the Type field's type= switch with its vpn
        ' option, so renaming either breaks the link.
        ma.DependencyPolicies = "type=vpn^14~24"
        ma.InputControlType = InputControlTypeEnum.TextBox
        ma.IsRequired = True
        ma.AutoQuote = True
        ma.ConcatenateTextValueToPrevText = True
        ma.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ma.SyntaxPosition = j
        ReDim Preserve nca.Item(i)
        nca.Item(i) = ma

        ma = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        ma.Index = i
        ma.DisplayName = "VPNDevice"
        'If the Type Item is chosen, then we are showing this item under Type
        ma.Switch = "device="
        ' Same dependency as the host field, so both VPN fields follow the Type choice together.
        ma.DependencyPolicies = "type=vpn^14~24"
        ma.InputControlType = InputControlTypeEnum.TextAndComboBox
        ma.IsRequired = True
        IncrementComboIndex(True, True)
        SetComboBoxData(ma.ComboBoxItems, "Automatic", "auto", IncrementComboIndex(False, False))
        SetComboBoxData(ma.ComboBoxItems, "PPTP", "pptp", IncrementComboIndex(False, False))
        SetComboBoxData(ma.ComboBoxItems, "L2TP", "l2tp", IncrementComboIndex(False, False))

        ma.ConcatenateTextValueToPrevText = True
        ma.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ma.SyntaxPosition = j
        ReDim Preserve nca.Item(i)
        nca.Item(i) = ma


        ma = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        ma.Index = i
        ma.DisplayName = "Dialout User (Domain\user name)"
        ma.Switch = "user="
        ma.InputControlType = InputControlTypeEnum.TextBox
        ma.IsRequired = True
        ma.AutoQuote = True
        ma.ConcatenateTextValueToPrevText = True
        ma.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ma.SyntaxPosition = j
        ReDim Preserve nca.Item(i)
        nca.Item(i) = ma

        ma = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        ma.Index = i
        ma.DisplayName = "Dialout Password"
        ma.Switch = "password="
        ' The password depends on the user= switch of the field above, so that Switch text must
        ' stay in step with this string.
        ma.DependencyPolicies = "user=^13~24"
        ' IsPassword is set on no other field of this form.
        ma.IsPassword = True
        ma.InputControlType = InputControlTypeEnum.TextBox
        ma.IsRequired = True
        ma.AutoQuote = True
        ma.ConcatenateTextValueToPrevText = True
        ma.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ma.SyntaxPosition = j
        ReDim Preserve nca.Item(i)
        nca.Item(i) = ma


        ' qa is a separate variable used once, so none of ma's fields reach the Help entry.
        Dim qa As MyCommandItem

        'DoNotComment
        i = i + 1
        j = j + 1
        qa.Index = i
        qa.DisplayName = "Help"
        qa.Switch = "?"
        qa.ExecuteOnDBLClick = True
        qa.PermanentBgColor = globalHelpItemBackgroundColoR_
        qa.IsHelpItem = True
        qa.SyntaxPosition = j
        ReDim Preserve nca.Item(i)
        nca.Item(i) = qa


        ' Seven entries end at slot 6, so Count is 7.
        nca.Count = i + 1

        InitializeNetshRemoteAccessDemandDialAddInterfaceData = nca

    End Function
End Module

Module RemoteAccess_DemandDial_Delete


    ''' <summary>
    ''' Builds the demand-dial Delete menu the same way as Add: Interface and Help share one
    ''' counter-derived position. The counter is reset after the child call so that both items get
    ''' the same value.
    ''' </summary>
    Function InitializeNetshRemoteAccessDemandDialDeleteData() As MyCommandItemCollection
        Dim nca As MyCommandItemCollection
        nca.ExtractDataOfSelectedItemOnly = True
        nca.CurrentlySelectedItemIndex = -1

        Dim i As Integer
        i = -1

        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1

        Dim j As Integer
        j = globalNextSyntaxPosition_

        i = i + 1
        globalNextSyntaxPosition_ = j
        ReDim Preserve nca.Item(i)
        nca.Item(i).DisplayName = "Interface"
        nca.Item(i).FullName = "Demand Dial Interface"
        nca.Item(i).SyntaxPosition = j
        nca.Item(i).Switch = "interface"
        nca.Item(i).Index = i
        nca.Item(i).SubCommandsCollection = InitializeNetshRemoteAccessDemandDialDeleteInterfaceData()

        i = i + 1
        ' Undoes the raise made by the Delete Interface initializer.
        globalNextSyntaxPosition_ = j
        ReDim Preserve nca.Item(i)
        nca.Item(i).DisplayName = "Help"
        nca.Item(i).SyntaxPosition = j
        nca.Item(i).Switch = "?"
        nca.Item(i).Index = i
        nca.Item(i).ExecuteOnDBLClick = True
        nca.Count = i + 1

        'DoNotComment

        InitializeNetshRemoteAccessDemandDialDeleteData = nca

    End Function
End Module

Module RemoteAccess_DemandDial_Delete_Interface


    ''' <summary>
    ''' Builds the delete form: a required name field and Help. With the counter at P on entry, the
    ''' counter becomes P+1 while Name takes P+2 and Help P+3.
    ''' </summary>
    Function InitializeNetshRemoteAccessDemandDialDeleteInterfaceData() As MyCommandItemCollection
        Dim nca As MyCommandItemCollection
        Dim ma As MyCommandItem
        nca.ExtractDataOfSelectedItemOnly = False
        nca.IsEndOfBranch = True
        nca.CurrentlySelectedItemIndex = -1

        Dim i As Integer
        i = -1

        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1

        Dim j As Integer
        j = globalNextSyntaxPosition_

        ' Unlike the Add form's name field, this one sets no SharedValuesGroupIndex.
        ma = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        ma.Index = i
        ma.DisplayName = "Name"
        ma.Switch = "name="

        ma.InputControlType = InputControlTypeEnum.TextBox
        ma.IsRequired = True
        ma.AutoQuote = True
        ma.ConcatenateTextValueToPrevText = True
        ma.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ma.SyntaxPosition = j
        ReDim Preserve nca.Item(i)
        nca.Item(i) = ma
        Dim qa As MyCommandItem

        'DoNotComment
        i = i + 1
        j = j + 1
        qa.Index = i
        qa.DisplayName = "Help"
        qa.Switch = "?"
        qa.ExecuteOnDBLClick = True
        qa.PermanentBgColor = globalHelpItemBackgroundColoR_
        qa.IsHelpItem = True
        qa.SyntaxPosition = j
        ReDim Preserve nca.Item(i)
        nca.Item(i) = qa


        ' Two entries end at slot 1, so Count is 2.
        nca.Count = i + 1

        InitializeNetshRemoteAccessDemandDialDeleteInterfaceData = nca

    End Function
End Module
