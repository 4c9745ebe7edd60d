''' <summary>
''' Builds the menu of TCP show targets: twelve items appended one at a time with ReDim Preserve,
''' all at SyntaxPosition 5. Every item runs on double-click. All items except Help and net DMA
''' stats also carry a child collection, built by calling another module's builder while this
''' function runs. Some builders are called by more than one item: Chimney apps and Chimney ports
''' call the same one, and so do Chimney stats and RSC stats, Global and security, and suppl ports
''' and suppl subnets.
''' </summary>
Module Interface_TCP_Show

    Public Function InitializeNetshInterfaceTCPShowData() As MyCommandItemCollection
        Dim m As New MyCommandItemCollection
        ' this is a group of command items not a selection list 
        m.ExtractDataOfSelectedItemOnly = True
        m.CurrentlySelectedItemIndex = -1                 ' no preselected default

        Dim i As Integer = -1
        With m
            ' Position 5 is one more than the TCP menu's 4, because these items follow the word
            ' chosen there.
            Dim syntaxpos As Integer = 5
            ' Help is placed first in this menu. Index is taken from i, so reordering items
            ' changes their indexes.
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Help"
            .Item(i).SyntaxPosition = syntaxpos
            .Item(i).Switch = "?"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Chimney apps"
            .Item(i).FullName = "Chimney Application"
            .Item(i).SyntaxPosition = syntaxpos
            .Item(i).Switch = "chimneyapplications"
            .Item(i).Index = i
            ' This item has both ExecuteOnDBLClick and a child collection. In the TCP menu, each
            ' item has only one or the other.
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).SubCommandsCollection = Interface_TCP_Show_ChimneyApp.InitializeNetshInterfaceTCPShowChimneyAppData

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Chimney ports"
            .Item(i).SyntaxPosition = syntaxpos
            .Item(i).Switch = "chimneyports"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).SubCommandsCollection = Interface_TCP_Show_ChimneyApp.InitializeNetshInterfaceTCPShowChimneyAppData

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Chimney stats"
            .Item(i).FullName = "Chimney statisticsr"
            .Item(i).SyntaxPosition = syntaxpos
            .Item(i).Switch = "chimneystats"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).SubCommandsCollection = Interface_TCP_Show_ChimneyStats.InitializeNetshInterfaceTCPShowChimneyStatsData

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Global"
            .Item(i).FullName = "Global TCP Parameters"
            .Item(i).SyntaxPosition = syntaxpos
            .Item(i).Switch = "global"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).SubCommandsCollection = Interface_TCP_Show_Global.InitializeNetshInterfaceTCPShowGlobalData

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "heuristics"
            .Item(i).SyntaxPosition = syntaxpos
            .Item(i).Switch = "heuristics"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).SubCommandsCollection = Interface_TCP_Show_Heuristics.InitializeNetshInterfaceTCPShowHeuristicsData

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "net DMA stats"
            .Item(i).FullName = "Net DMA statisticsr"
            .Item(i).SyntaxPosition = syntaxpos
            .Item(i).Switch = "netdmastats"
            .Item(i).Index = i
            ' net DMA stats is the only target here besides Help with no child collection.
            .Item(i).ExecuteOnDBLClick = True

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "RSC stats"
            .Item(i).FullName = "Recieve segment coalescing statistics"
            .Item(i).SyntaxPosition = syntaxpos
            .Item(i).Switch = "rscstats"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).SubCommandsCollection = Interface_TCP_Show_ChimneyStats.InitializeNetshInterfaceTCPShowChimneyStatsData

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "security"
            .Item(i).SyntaxPosition = syntaxpos
            .Item(i).Switch = "security"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).SubCommandsCollection = Interface_TCP_Show_Global.InitializeNetshInterfaceTCPShowGlobalData

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "supplemental"
            .Item(i).FullName = "Supplemental template parameters"
            .Item(i).SyntaxPosition = syntaxpos
            .Item(i).Switch = "supplemental"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).SubCommandsCollection = Interface_TCP_Show_Supplemental.InitializeNetshInterfaceTCPShowSupplementalData

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "suppl ports"
            .Item(i).FullName = "Supplemental ports"
            .Item(i).SyntaxPosition = syntaxpos
            .Item(i).Switch = "supplementalports"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).SubCommandsCollection = Interface_TCP_Show_SupplementalPorts.InitializeNetshInterfaceTCPShowSupplementalPortsData

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "suppl subnets"
            .Item(i).FullName = "Supplemental subnets"
            .Item(i).SyntaxPosition = syntaxpos
            .Item(i).Switch = "supplementalsubnets"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).SubCommandsCollection = Interface_TCP_Show_SupplementalPorts.InitializeNetshInterfaceTCPShowSupplementalPortsData

            ' After the twelfth item i is 11, so Count becomes 12. Count is set by hand rather
            ' than taken from the array, so it must follow the last ReDim.
            .Count = i + 1
        End With

        Return m
    End Function

End Module
