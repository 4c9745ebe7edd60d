''' <summary>
''' Builds the 6to4 set sub-menu at syntax position 5. A help entry that runs on double-click comes
''' first, followed by interface, relay, routing and state entries. Each of those four opens a
''' parameter list built by its own initializer. Each entry is written directly into a slot added by
''' ReDim Preserve, and Count is the last index plus one.
''' </summary>
Module Netsh_Interface_6To4_Set
    Public Function InitializeNetshInterface6To4SetData() As MyCommandItemCollection
        Dim cmdColTmp As New MyCommandItemCollection
        cmdColTmp.ExtractDataOfSelectedItemOnly = True

        'same as per command item number of below field
        cmdColTmp.CurrentlySelectedItemIndex = -1

        Dim commandItemCnt As Integer = -1
        ' Five is one past the parent menu's 4; it never advances, so all five entries sit at
        ' position 5.
        Dim syntaxPosCnt As Integer = 5

        commandItemCnt += 1
        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt).DisplayName = "Help"
        cmdColTmp.Item(commandItemCnt).SyntaxPosition = syntaxPosCnt
        cmdColTmp.Item(commandItemCnt).Switch = "?"
        cmdColTmp.Item(commandItemCnt).Index = commandItemCnt
        cmdColTmp.Item(commandItemCnt).ExecuteOnDBLClick = True

        'Means Data Has "Interface" Child
        commandItemCnt += 1
        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt).DisplayName = "Interface"
        cmdColTmp.Item(commandItemCnt).FullName = "Interface Configuration"
        cmdColTmp.Item(commandItemCnt).SyntaxPosition = syntaxPosCnt
        cmdColTmp.Item(commandItemCnt).Switch = "interface"
        cmdColTmp.Item(commandItemCnt).Index = commandItemCnt
        ' Sub-lists are built on the spot, so calling this function also builds the four parameter
        ' lists under it. The state list's first item, for example, lands at position 6.
        cmdColTmp.Item(commandItemCnt).SubCommandsCollection = InitializeNetshInterface6To4SetInterfaceData()

        'Means Data Has "Relay" Child
        commandItemCnt += 1
        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt).DisplayName = "Relay"
        cmdColTmp.Item(commandItemCnt).FullName = "Relay Information"
        cmdColTmp.Item(commandItemCnt).SyntaxPosition = syntaxPosCnt
        cmdColTmp.Item(commandItemCnt).Switch = "relay"
        cmdColTmp.Item(commandItemCnt).Index = commandItemCnt
        cmdColTmp.Item(commandItemCnt).SubCommandsCollection = InitializeNetshInterface6To4SetRelayData()

        'Means Data Has "Routing" Child
        commandItemCnt += 1
        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt).DisplayName = "Routing"
        cmdColTmp.Item(commandItemCnt).FullName = "Routing Information"
        cmdColTmp.Item(commandItemCnt).SyntaxPosition = syntaxPosCnt
        cmdColTmp.Item(commandItemCnt).Switch = "routing"
        cmdColTmp.Item(commandItemCnt).Index = commandItemCnt
        cmdColTmp.Item(commandItemCnt).SubCommandsCollection = InitializeNetshInterface6To4SetRoutingData()

        'Means Data Has "State" Child
        commandItemCnt += 1
        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt).DisplayName = "State"
        cmdColTmp.Item(commandItemCnt).SyntaxPosition = syntaxPosCnt
        cmdColTmp.Item(commandItemCnt).Switch = "state"
        cmdColTmp.Item(commandItemCnt).Index = commandItemCnt
        ' State has no FullName, unlike the interface, relay and routing entries above it.
        cmdColTmp.Item(commandItemCnt).SubCommandsCollection = InitializeNetshInterface6To4SetStateData()

        ' Help 0, interface 1, relay 2, routing 3 and state 4 give Count 5.
        cmdColTmp.Count = commandItemCnt + 1

        Return cmdColTmp
    End Function

End Module
