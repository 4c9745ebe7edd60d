''' <summary>
''' Builds the subcommand menu under the HTTPS tunnel interface node. Every entry shares syntax
''' position 4, since syntaxPosCnt is never advanced here. Entries that take parameters get a
''' SubCommandsCollection from the add, set, show-interfaces and show-statistics builders. Entries
''' marked ExecuteOnDBLClick run on double-click, and the two show entries are the only ones with
''' both. ExtractDataOfSelectedItemOnly is True and IsEndOfBranch is not set, unlike the parameter
''' lists beneath it.
''' </summary>
Module HTTPS_Tunnel
    ' Uses: Declarations.Functions
    Public Function InitializeNetshInterfaceHTTPSTunnelData() As MyCommandItemCollection

        Dim cmdColTmp As New MyCommandItemCollection
        cmdColTmp.ExtractDataOfSelectedItemOnly = True

        'same as per command item number of below field
        cmdColTmp.CurrentlySelectedItemIndex = -1

        ' Only commandItemCnt moves, giving add 0, delete 1, dump 2, help 3, reset 4, set 5, show
        ' interfaces 6 and show statistics 7.
        Dim commandItemCnt As Integer = -1
        Dim syntaxPosCnt As Integer = 4

        commandItemCnt += 1
        ' Fields are written straight into the new slot. No separate item is built first, so
        ' InitializeMyCommandItem is never called for these entries.
        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt).DisplayName = "add interface"
        cmdColTmp.Item(commandItemCnt).SyntaxPosition = syntaxPosCnt
        ' The switch is the two-word text "add interface" held in one entry, not split over two
        ' menu levels.
        cmdColTmp.Item(commandItemCnt).Switch = "add interface"
        cmdColTmp.Item(commandItemCnt).Index = commandItemCnt
        ' The add-interface parameter list is built eagerly here, each time this menu is built.
        cmdColTmp.Item(commandItemCnt).SubCommandsCollection = InitializeNetshInterfaceHTTPSTunnelAddInterfaceData()

        commandItemCnt += 1
        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt).DisplayName = "delete interface"
        cmdColTmp.Item(commandItemCnt).SyntaxPosition = syntaxPosCnt
        cmdColTmp.Item(commandItemCnt).Switch = "delete interface"
        cmdColTmp.Item(commandItemCnt).Index = commandItemCnt
        cmdColTmp.Item(commandItemCnt).ExecuteOnDBLClick = True

        commandItemCnt += 1
        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt).DisplayName = "Dump"
        cmdColTmp.Item(commandItemCnt).SyntaxPosition = syntaxPosCnt
        cmdColTmp.Item(commandItemCnt).Switch = "dump"
        cmdColTmp.Item(commandItemCnt).Index = commandItemCnt
        cmdColTmp.Item(commandItemCnt).ExecuteOnDBLClick = True

        commandItemCnt += 1
        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        ' This help entry is plain: it sets neither IsHelpItem nor the help background colour that
        ' the parameter lists give their help items.
        cmdColTmp.Item(commandItemCnt).DisplayName = "Help"
        cmdColTmp.Item(commandItemCnt).SyntaxPosition = syntaxPosCnt
        cmdColTmp.Item(commandItemCnt).Switch = "?"
        cmdColTmp.Item(commandItemCnt).Index = commandItemCnt
        cmdColTmp.Item(commandItemCnt).ExecuteOnDBLClick = True

        commandItemCnt += 1
        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt).DisplayName = "reset"
        cmdColTmp.Item(commandItemCnt).Description = ""
        cmdColTmp.Item(commandItemCnt).SyntaxPosition = syntaxPosCnt
        cmdColTmp.Item(commandItemCnt).Switch = "reset"
        cmdColTmp.Item(commandItemCnt).Index = commandItemCnt
        cmdColTmp.Item(commandItemCnt).ExecuteOnDBLClick = True


        commandItemCnt += 1
        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt).DisplayName = "Set interface"
        cmdColTmp.Item(commandItemCnt).SyntaxPosition = syntaxPosCnt
        cmdColTmp.Item(commandItemCnt).Switch = "set interface"
        cmdColTmp.Item(commandItemCnt).Index = commandItemCnt
        cmdColTmp.Item(commandItemCnt).SubCommandsCollection = InitializeNetshInterfaceHTTPSTunnelSetInterfaceData()

        commandItemCnt += 1
        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt).DisplayName = "Show interfaces"
        cmdColTmp.Item(commandItemCnt).SyntaxPosition = syntaxPosCnt
        cmdColTmp.Item(commandItemCnt).Switch = "show interfaces"
        cmdColTmp.Item(commandItemCnt).Index = commandItemCnt
        cmdColTmp.Item(commandItemCnt).ExecuteOnDBLClick = True
        ' Show interfaces and show statistics set ExecuteOnDBLClick and also carry a
        ' SubCommandsCollection.
        cmdColTmp.Item(commandItemCnt).SubCommandsCollection = InitializeNetshInterfaceHTTPSTunnelShowInterfacesData()

        commandItemCnt += 1
        ReDim Preserve cmdColTmp.Item(commandItemCnt)
        cmdColTmp.Item(commandItemCnt).DisplayName = "Show statistics"
        cmdColTmp.Item(commandItemCnt).SyntaxPosition = syntaxPosCnt
        cmdColTmp.Item(commandItemCnt).Switch = "show statistics"
        cmdColTmp.Item(commandItemCnt).Index = commandItemCnt
        cmdColTmp.Item(commandItemCnt).ExecuteOnDBLClick = True
        cmdColTmp.Item(commandItemCnt).SubCommandsCollection = InitializeNetshInterfaceHTTPSTunnelShowStatisticsData()

        ' Eight entries, indexes 0 to 7, give Count 8.
        cmdColTmp.Count = commandItemCnt + 1
        Return cmdColTmp

    End Function
End Module
