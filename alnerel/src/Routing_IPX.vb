' Builds the fixed ten-entry choice list under the routing IPX command, from which one entry is
' picked. Each command except help gets its child list from its own builder. The array is
' allocated at full size up front and filled by literal index, so no counter or ReDim is involved.
' The global syntax counter is neither read nor changed here.
Option Strict Off
Option Explicit On

Module Routing_IPX
    Function InitializeNetshRoutingIPXData() As MyCommandItemCollection
        Dim ipx_commands As MyCommandItemCollection
        ' New MyCommandItem(9) {} gives slots 0 to 9, so Count must stay 10, and both numbers
        ' change together when an entry is added.
        ipx_commands.Item = New MyCommandItem(9) {}
        ipx_commands.Count = 10
        ipx_commands.ExtractDataOfSelectedItemOnly = True
        ipx_commands.CurrentlySelectedItemIndex = -1
        ipx_commands.ParentName = "Netsh Routing IPx"

        ' Each Index is written by hand and must equal the slot it is stored in.
        ipx_commands.Item(0).DisplayName = "Add"
        ipx_commands.Item(0).Switch = "add"
        ' Every command except help sits at syntax position 4, one level below the routing list's
        ' position 3.
        ipx_commands.Item(0).SyntaxPosition = 4
        ipx_commands.Item(0).Index = 0
        ipx_commands.Item(0).SubCommandsCollection = InitializeNetshRoutingIPXAddData()

        ipx_commands.Item(1).DisplayName = "Delete"
        ipx_commands.Item(1).Switch = "delete"
        ipx_commands.Item(1).SyntaxPosition = 4
        ipx_commands.Item(1).Index = 1
        ipx_commands.Item(1).SubCommandsCollection = InitializeNetshRoutingIPXDeleteData()

        ipx_commands.Item(2).DisplayName = "Dump"
        ipx_commands.Item(2).Switch = "dump"
        ipx_commands.Item(2).SyntaxPosition = 4
        ipx_commands.Item(2).Index = 2
        ' Dump and Help are marked to run on double click. Dump's child list offers an optional
        ' output file.
        ipx_commands.Item(2).ExecuteOnDBLClick = True
        ipx_commands.Item(2).SubCommandsCollection = InitializeNetshRoutingIPXDumpData()

        ipx_commands.Item(3).DisplayName = "Net BIOS"
        ipx_commands.Item(3).Switch = "netbios"
        ipx_commands.Item(3).SyntaxPosition = 4
        ipx_commands.Item(3).Index = 3
        ipx_commands.Item(3).SubCommandsCollection = InitializeNetshRoutingIPXNetBIOSData()

        ipx_commands.Item(4).DisplayName = "RIP"
        ipx_commands.Item(4).Switch = "rip"
        ipx_commands.Item(4).SyntaxPosition = 4
        ipx_commands.Item(4).Index = 4
        ipx_commands.Item(4).SubCommandsCollection = InitializeNetshRoutingIPXRIPData()

        ipx_commands.Item(5).DisplayName = "SAP"
        ipx_commands.Item(5).Switch = "sap"
        ipx_commands.Item(5).SyntaxPosition = 4
        ipx_commands.Item(5).Index = 5
        ipx_commands.Item(5).SubCommandsCollection = InitializeNetshRoutingIPXSAPData()

        ipx_commands.Item(6).DisplayName = "Set"
        ipx_commands.Item(6).Switch = "set"
        ipx_commands.Item(6).SyntaxPosition = 4
        ipx_commands.Item(6).Index = 6
        ipx_commands.Item(6).SubCommandsCollection = InitializeNetshRoutingIPXSetData()


        ipx_commands.Item(7).DisplayName = "Show"
        ipx_commands.Item(7).Switch = "show"
        ipx_commands.Item(7).SyntaxPosition = 4
        ipx_commands.Item(7).Index = 7
        ipx_commands.Item(7).SubCommandsCollection = InitializeNetshRoutingIPXShowData()

        ipx_commands.Item(8).DisplayName = "Update"
        ipx_commands.Item(8).Switch = "update"
        ipx_commands.Item(8).SyntaxPosition = 4
        ipx_commands.Item(8).Index = 8
        ipx_commands.Item(8).SubCommandsCollection = InitializeNetshRoutingIPXUpdateData()

        ipx_commands.Item(9).DisplayName = "Help"
        ipx_commands.Item(9).Switch = "?"
        ' Help alone sits at syntax position 6 rather than 4.
        ipx_commands.Item(9).SyntaxPosition = 6
        ipx_commands.Item(9).Index = 9
        ipx_commands.Item(9).ExecuteOnDBLClick = True

        InitializeNetshRoutingIPXData = ipx_commands
    End Function
End Module
