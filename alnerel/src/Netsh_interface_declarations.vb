' Builds the "interface" level of the netsh command tree. One call fills the fifteen child entries
' under slot 8 of the top-level entry that parentIndeX_ picks in the shared
' NetCommandsVirtualListviewTrEE_ collection. Each entry gets display text, its netsh keyword in
' Switch and SyntaxPosition 3. Most entries get their children from a collection returned by
' another module's initializer. IP v4, IP v6 and Port proxy are instead passed parentIndeX_, and
' nothing is assigned from those calls here; the v4tov4 initializer, for one, writes into this
' tree by fixed slot numbers, so the slots must be allocated first and keep their positions.
Option Strict On
Imports System
Imports System.Reflection
Imports System.Data.Common
Imports System.ComponentModel
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D


Module Netsh_interface_declarations
    

    ' ##################################################################################################################################################################################################################
    ' ############################################### Initialize  Netsh Interface Module Data command ############################################################################################################################
    ' ##################################################################################################################################################################################################################
    Public Function InitializeNetshInterfaceData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' ReDim allocates a fresh array with upper bound 14, so indices 0 to 14, and drops
        ' whatever was held there before. Calling this again therefore rebuilds the interface
        ' level from scratch. The bound must agree with the Count set next and with the highest
        ' Index used below.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(14)
        ' Count is set by hand rather than taken from the array, so adding an entry means raising
        ' both values: a sixteenth entry needs ReDim with Item(15) and Count = 16.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Count = 15
        ' True at this level, whereas the v4tov4 parameter collection further down sets this flag
        ' to False.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 marks that no entry is selected yet; valid selections here run from 0 to 14.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.CurrentlySelectedItemIndex = -1


        'Item 0  // 6To4
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0)
            .DisplayName = "IPv6 to IPv4"
            .FullName = "IP v6 Tunnel Through IP v4"
            .Switch = "6to4"
            ' Every entry at this level uses SyntaxPosition 3, while the v4tov4 parameters further
            ' down the tree use 7 to 12.
            .SyntaxPosition = 3
            ' Index repeats the array slot and must stay equal to it, because other initializers
            ' reach entries by slot number, for example Port proxy as slot 8.
            .Index = 0
            .SubCommandsCollection = Netsh_Interface_6To4.InitializeNetshInterface6To4Data()
        End With

        'Item 1
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1)
            .DisplayName = "Add interface"
            .FullName = "Add Interface To The Router"
            .Switch = "add interface"
            .SyntaxPosition = 3
            .Index = 1
            .SubCommandsCollection = Interface_Add_Interface.InitializeNetshInterfaceAddInterfaceData()
        End With

        'Item 2
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(2)
            .DisplayName = "Delete interface"
            .FullName = "Delete Interface From The Router"
            .Switch = "delete interface"
            .SyntaxPosition = 3
            .Index = 2
            .SubCommandsCollection = Interface_Delete_Interface.InitializeNetshInterfaceDeleteInterfaceData()
        End With

        'Item 3
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(3)
            .DisplayName = "Dump"
            .Switch = "dump"
            .SyntaxPosition = 3
            .Index = 3
            ' Dump runs on double-click yet still receives a child collection, unlike Help and
            ' Reset, which get none here.
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = Interface_Dump.InitializeNetshInterfaceDumpData()
        End With


        'Item 4
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4)
            .DisplayName = "Help"
            ' Help uses the bare keyword "?" and gets no child collection.
            .Switch = "?"
            .SyntaxPosition = 3
            .Index = 4
            .ExecuteOnDBLClick = True
        End With


        'Item 5 
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5)
            .DisplayName = "IP v4"
            .FullName = "Internet Protocol Version 4"
            .Switch = "ip"
            .SyntaxPosition = 3
            ' No SubCommandsCollection is assigned to IP v4 here. The IP v4 initializer is called
            ' just after this block with parentIndeX_, so entry 5 is already set up when it runs.
            .Index = 5
        End With


        ' ###################################### IP v4 ##############################################################################################################################
        Netsh_Interface_ip_Declarations.InitializeNetshInterfaceIPData(parentIndeX_)


        'Item 6
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6)
            .DisplayName = "IP v6"
            .FullName = "Internet Protocol Version 6"
            .Switch = "ipv6"
            .SyntaxPosition = 3
            ' IP v6 is the only entry at this level flagged IsProCommand.
            .IsProCommand = True
            ' As with IP v4, no children are assigned here; the IPv6 initializer is called after
            ' this block with parentIndeX_.
            .Index = 6
        End With


        ' ###################################### IP v6 #############################################################################################################################
        IPv6.InitializeNetshInterfaceIPv6Data(parentIndeX_)


        'Item 7
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(7)
            .DisplayName = "ISATAP"
            .FullName = "Intra-Site Automatic Tunnel Addressing Protocol"
            .Switch = "isatap"
            .SyntaxPosition = 3
            .Index = 7
            .SubCommandsCollection = ISATAP.InitializeNetshInterfaceISATAPData()
        End With


        'Item 8
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8)
            .DisplayName = "Port proxy"
            .FullName = "Proxy Between IPv4 and IPv6 Networks"
            .Switch = "portproxy"
            .SyntaxPosition = 3
            .Index = 8
        End With
        ' Runs after the ReDim above and after slot 8 has been filled. The v4tov4 initializer
        ' writes under Item(8).Item(8).Item(0).Item(0) of this same parent, so it depends on slot
        ' 8 existing at this level.
        PortProxy.InitializeNetshInterfacePortProxyData(parentIndeX_)


        'Item 9
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(9)
            .DisplayName = "Reset"
            .FullName = "Reset All Configurations"
            .Switch = "reset all"
            ' The switch carries both words. Reset is the only entry here marked IsLeaf, and it
            ' has no child collection.
            .SyntaxPosition = 3
            .Index = 9
            .ExecuteOnDBLClick = True
            .IsLeaf = True
        End With


        'Item 10
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(10)
            .DisplayName = "Set"
            .FullName = "Set Configuration"
            .Switch = "set"
            .SyntaxPosition = 3
            .Index = 10
            .SubCommandsCollection = Interface_set.InitializeNetshInterfaceSetData()
        End With


        'Item 11
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(11)
            .DisplayName = "Show"
            .FullName = "Show Configuration"
            .Switch = "show"
            .SyntaxPosition = 3
            .Index = 11
            .SubCommandsCollection = Interface_Show.InitializeNetshInterfaceShowData()
        End With


        'Item 12
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(12)
            .DisplayName = "TCP"
            .FullName = "Transmission Control Protocol"
            .Switch = "tcp"
            .SyntaxPosition = 3
            .Index = 12
            .SubCommandsCollection = Interface_TCP.InitializeNetshInterfaceTCPData()
        End With


        'Item 13
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(13)
            .DisplayName = "Teredo"
            .Switch = "teredo"
            .SyntaxPosition = 3
            .Index = 13
            .SubCommandsCollection = Interface_Teredo.InitializeNetshInterfaceTeredoData()
        End With


      
        'Item 14
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(14)
            .DisplayName = "HTTPS tunnel"
            .Switch = "httpstunnel"
            .SyntaxPosition = 3
            .Index = 14
            ' HTTPS tunnel sits in slot 14, the ReDim upper bound. An entry added after it needs
            ' both the bound and Count raised.
            .SubCommandsCollection = HTTPS_Tunnel.InitializeNetshInterfaceHTTPSTunnelData()
        End With


    End Function

End Module
