' Builds the top-level choice list under the netsh routing command, from which one entry is
' picked: demand dial, dump, help, IP, IPv6, IPX and reset. Every entry sits at syntax position 3.
' Entries with child lists call their builders, and the global syntax counter is set to 3 before
' each of those calls, so every child starts from the same base. Dump, help and reset run on
' double click and have no child list.
Option Strict Off
Option Explicit On

Module Routing

    ' ***************************************************************
    ' *********************** RULES *********************************
    ' ***************************************************************
    'SCOPE Detailes
    'Demand Dial Switch
    'Dump Switch (top level)
    'Help Top Level Switch
    'Routing IP Scope Detailes
    'Routing IPX Scope Detailes
    'Routing IPv6 Scope Detailes
    'Routing IPv6 Scope 2nd level
    'Reset Switch (top level)

    Function InitializeNetshRoutingData() As MyCommandItemCollection
        Dim dd As MyCommandItemCollection
        dd.ExtractDataOfSelectedItemOnly = True
        dd.CurrentlySelectedItemIndex = -1
        Dim counter As Int32 = -1
        ' syntaxPosition is fixed at 3 for this level rather than taken from the global counter.
        Dim syntaxPosition As Int32 = 3

        counter += 1
        ' Example: a child builder like the RPC filter builders would raise the global from 3 to 4
        ' and number its first entry 5. Without the resets before IP, IPv6 and IPX, each of those
        ' would start from wherever the previous child left the global.
        globalNextSyntaxPosition_ = syntaxPosition
        ReDim Preserve dd.Item(counter)
        dd.Item(counter).DisplayName = "demand dial"
        dd.Item(counter).SyntaxPosition = syntaxPosition
        dd.Item(counter).Switch = "demanddial"
        dd.Item(counter).Index = counter
        dd.Item(counter).SubCommandsCollection = InitializeNetshRoutingDemandDialData()

        counter += 1
        ' No reset is done here, since dump calls no builder.
        ReDim Preserve dd.Item(counter)
        dd.Item(counter).DisplayName = "Dump"
        dd.Item(counter).FullName = "Display Configuration Script"
        dd.Item(counter).SyntaxPosition = syntaxPosition
        dd.Item(counter).Switch = "dump"
        dd.Item(counter).Index = counter
        dd.Item(counter).ExecuteOnDBLClick = True

        counter += 1
        ReDim Preserve dd.Item(counter)
        dd.Item(counter).DisplayName = "Help"
        dd.Item(counter).SyntaxPosition = syntaxPosition
        dd.Item(counter).Switch = "?"
        dd.Item(counter).Index = counter
        dd.Item(counter).ExecuteOnDBLClick = True

        counter += 1
        globalNextSyntaxPosition_ = syntaxPosition
        ReDim Preserve dd.Item(counter)
        dd.Item(counter).DisplayName = "IP"
        dd.Item(counter).FullName = "Internet Protocol Version 4 Configuration"
        dd.Item(counter).SyntaxPosition = syntaxPosition
        dd.Item(counter).Switch = "ip"
        dd.Item(counter).Index = counter
        dd.Item(counter).SubCommandsCollection = InitializeNetshRoutingIPData()

        counter += 1
        globalNextSyntaxPosition_ = syntaxPosition
        ReDim Preserve dd.Item(counter)
        dd.Item(counter).DisplayName = "IPv6"
        dd.Item(counter).FullName = "Internet Protocol Version 6 Configuration"
        dd.Item(counter).SyntaxPosition = syntaxPosition
        dd.Item(counter).Switch = "ipv6"
        dd.Item(counter).Index = counter
        dd.Item(counter).SubCommandsCollection = InitializeNetshRoutingIPv6Data()

        counter += 1
        globalNextSyntaxPosition_ = syntaxPosition
        ReDim Preserve dd.Item(counter)
        dd.Item(counter).DisplayName = "IPX"
        dd.Item(counter).FullName = "Internetwork Packet Exchange Configuration"
        dd.Item(counter).SyntaxPosition = syntaxPosition
        dd.Item(counter).Switch = "ipx"
        dd.Item(counter).Index = counter
        dd.Item(counter).SubCommandsCollection = InitializeNetshRoutingIPXData()

        counter += 1
        ReDim Preserve dd.Item(counter)
        dd.Item(counter).DisplayName = "Reset"
        dd.Item(counter).FullName = "Reset IP routing to a clean state"
        dd.Item(counter).SyntaxPosition = syntaxPosition
        dd.Item(counter).Switch = "reset"
        dd.Item(counter).Index = counter
        dd.Item(counter).ExecuteOnDBLClick = True

        ' Seven entries leave counter at 6, so Count is 7.
        dd.Count = counter + 1

        InitializeNetshRoutingData = dd
    End Function

End Module
