Module Interface_Teredo

    ''' <summary>
    ''' Builds the "interface teredo" level. The Set and Show subtrees are built at once by their
    ''' initializers. Dump and Help are leaves that run on double-click.
    ''' </summary>
    Public Function InitializeNetshInterfaceTeredoData() As MyCommandItemCollection
        Dim m As New MyCommandItemCollection
        ' this is a group of command items not a selection list 
        m.ExtractDataOfSelectedItemOnly = True
        m.CurrentlySelectedItemIndex = -1                 ' no preselected default

        Dim i As Integer = -1
        With m
            ' Position 4, one above the 5 used by the Set and Show levels below.
            Dim syntaxpos As Integer = 4
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Dump"
            .Item(i).SyntaxPosition = syntaxpos
            .Item(i).Switch = "dump"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Help"
            .Item(i).SyntaxPosition = syntaxpos
            .Item(i).Switch = "?"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True

            '===========================================================================================
            'the Teredo client allows you to configure your computer as an IPv6 network node if
            'it is behind Network Address Translation (NAT) devices. 
            'IPv6 Terdo requires an IPv4 and udp
            'IPv6 over either 4in6 or 6in4
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Set"
            .Item(i).FullName = "Set Configuration"
            .Item(i).SyntaxPosition = syntaxpos
            .Item(i).Switch = "set"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = Interface_Teredo_Set.InitializeNetshInterfaceTeredoSetData

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Show"
            .Item(i).FullName = "Show Configuration"
            .Item(i).SyntaxPosition = syntaxpos
            .Item(i).Switch = "show"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = Interface_Teredo_Show.InitializeNetshInterfaceTeredoShowData

            ' Four entries leave i at 3, so Count is 4.
            .Count = i + 1
        End With

        Return m
    End Function

End Module
