''' <summary>
''' Builds the 6to4 menu and its show sub-menu. The menu sits at syntax position 4. Dump and help
''' run on double-click, while set and show lead to sub-menus built by their own initializers. The
''' show sub-menu, in the second module, sits at position 5 and lists help, interface, relay,
''' routing and state as double-click entries with no further lists. Both menus pre-increment the
''' index, grow the array with ReDim Preserve, write the new slot's fields and set Count to the last
''' index plus one.
''' </summary>
Module Netsh_Interface_6To4
    ''' <summary>
    ''' Entries are dump 0, help 1, set 2 and show 3. Set and show call their builders at once, so
    ''' building this menu builds their subtrees too.
    ''' </summary>
    Public Function InitializeNetshInterface6To4Data() As MyCommandItemCollection
        Dim cmdColTmp As New MyCommandItemCollection
        cmdColTmp.ExtractDataOfSelectedItemOnly = True

        'same as per command item number of below field
        cmdColTmp.CurrentlySelectedItemIndex = -1

        ' No line here increments syntaxPosCnt, so every entry in this menu stays at position 4.
        Dim commandItemCnt As Integer = -1
        Dim syntaxPosCnt As Integer = 4

        commandItemCnt += 1
        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt).DisplayName = "Dump"
        cmdColTmp.Item(commandItemCnt).SyntaxPosition = syntaxPosCnt
        cmdColTmp.Item(commandItemCnt).Switch = "dump"
        cmdColTmp.Item(commandItemCnt).Index = commandItemCnt
        cmdColTmp.Item(commandItemCnt).ExecuteOnDBLClick = True

        commandItemCnt += 1
        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt).DisplayName = "Help"
        cmdColTmp.Item(commandItemCnt).SyntaxPosition = syntaxPosCnt
        cmdColTmp.Item(commandItemCnt).Switch = "?"
        cmdColTmp.Item(commandItemCnt).Index = commandItemCnt
        cmdColTmp.Item(commandItemCnt).ExecuteOnDBLClick = True

        'Means Data Has "Set" Child
        commandItemCnt += 1
        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt).DisplayName = "Set"
        ' Set and show are the only entries in this menu given a FullName besides DisplayName.
        cmdColTmp.Item(commandItemCnt).FullName = "Set Configuration"
        cmdColTmp.Item(commandItemCnt).SyntaxPosition = syntaxPosCnt
        cmdColTmp.Item(commandItemCnt).Switch = "set"
        cmdColTmp.Item(commandItemCnt).Index = commandItemCnt
        ' Unlike dump and help, set and show do not set ExecuteOnDBLClick; each carries a
        ' SubCommandsCollection instead.
        cmdColTmp.Item(commandItemCnt).SubCommandsCollection = InitializeNetshInterface6To4SetData()

        'Means Data Has "Show" Child
        commandItemCnt += 1
        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt).DisplayName = "Show"
        cmdColTmp.Item(commandItemCnt).FullName = "Show Configuration"
        cmdColTmp.Item(commandItemCnt).SyntaxPosition = syntaxPosCnt
        cmdColTmp.Item(commandItemCnt).Switch = "show"
        cmdColTmp.Item(commandItemCnt).Index = commandItemCnt
        cmdColTmp.Item(commandItemCnt).SubCommandsCollection = InitializeNetshInterface6To4ShowData()

        ' Four entries, indexes 0 to 3, give Count 4.
        cmdColTmp.Count = commandItemCnt + 1

        Return cmdColTmp
    End Function

End Module

''' <summary>
''' Show sub-menu for 6to4, one level below the menu above, so its entries use syntax position 5.
''' </summary>
Module Netsh_Interface_6To4_Show
    Public Function InitializeNetshInterface6To4ShowData() As MyCommandItemCollection
        Dim cmdColTmp As New MyCommandItemCollection
        cmdColTmp.ExtractDataOfSelectedItemOnly = True

        'same as per command item number of below field
        cmdColTmp.CurrentlySelectedItemIndex = -1

        Dim commandItemCnt As Integer = -1
        ' Five is one past the parent's 4; the counter never advances, so all five entries share
        ' it.
        Dim syntaxPosCnt As Integer = 5

        commandItemCnt += 1
        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt).DisplayName = "Help"
        cmdColTmp.Item(commandItemCnt).SyntaxPosition = syntaxPosCnt
        cmdColTmp.Item(commandItemCnt).Switch = "?"
        cmdColTmp.Item(commandItemCnt).Index = commandItemCnt
        cmdColTmp.Item(commandItemCnt).ExecuteOnDBLClick = True

        commandItemCnt += 1
        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt).DisplayName = "Interface"
        cmdColTmp.Item(commandItemCnt).FullName = "Interface Configuration"
        cmdColTmp.Item(commandItemCnt).SyntaxPosition = syntaxPosCnt
        cmdColTmp.Item(commandItemCnt).Switch = "interface"
        cmdColTmp.Item(commandItemCnt).Index = commandItemCnt
        ' Every entry in this menu sets ExecuteOnDBLClick and none carries a
        ' SubCommandsCollection.
        cmdColTmp.Item(commandItemCnt).ExecuteOnDBLClick = True

        commandItemCnt += 1
        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt).DisplayName = "Relay"
        cmdColTmp.Item(commandItemCnt).FullName = "Relay Information"
        cmdColTmp.Item(commandItemCnt).SyntaxPosition = syntaxPosCnt
        cmdColTmp.Item(commandItemCnt).Switch = "relay"
        cmdColTmp.Item(commandItemCnt).Index = commandItemCnt
        cmdColTmp.Item(commandItemCnt).ExecuteOnDBLClick = True

        commandItemCnt += 1
        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt).DisplayName = "Routing"
        cmdColTmp.Item(commandItemCnt).FullName = "Routing Information"
        cmdColTmp.Item(commandItemCnt).SyntaxPosition = syntaxPosCnt
        cmdColTmp.Item(commandItemCnt).Switch = "routing"
        cmdColTmp.Item(commandItemCnt).Index = commandItemCnt
        cmdColTmp.Item(commandItemCnt).ExecuteOnDBLClick = True

        commandItemCnt += 1
        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        ' State is the only entry here, besides help, without a FullName.
        cmdColTmp.Item(commandItemCnt).DisplayName = "State"
        cmdColTmp.Item(commandItemCnt).SyntaxPosition = syntaxPosCnt
        cmdColTmp.Item(commandItemCnt).Switch = "state"
        cmdColTmp.Item(commandItemCnt).Index = commandItemCnt
        cmdColTmp.Item(commandItemCnt).ExecuteOnDBLClick = True

        ' Five entries, indexes 0 to 4, give Count 5.
        cmdColTmp.Count = commandItemCnt + 1

        Return cmdColTmp
    End Function

End Module
