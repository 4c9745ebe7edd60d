''' <summary>
''' Builds the menu level that lists what can follow the add keyword of a netsh http command: help,
''' iplisten, sslcert, timeout and urlacl. Each entry carries its display text and switch. Each
''' entry except help gets a child collection, built on the spot by that branch's own builder, so
''' the whole add tree exists once this returns.
''' </summary>
Module Netsh_HTTP_Add

    Public Function InitializeNetshHTTPAddData() As MyCommandItemCollection

        Dim CommandItemCollection As New MyCommandItemCollection
        With CommandItemCollection
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            ' index starts at -1 and is raised before each entry, so the first entry sits at 0.
            ' After five entries index is 4, and Count is set to 5 at the end.
            Dim index As Integer = -1
            ' All entries here share position 4, and it is never raised. The leaf builders instead
            ' step their position once per parameter, starting from 5.
            Dim syntaxPosition As Integer = 4

            '''' Help Item'''''''''''''''''
            index += 1
            ' ReDim Preserve grows the array by one slot and keeps the entries already filled; a
            ' plain ReDim would wipe them.
            ReDim Preserve .Item(index)
            With .Item(index)
                .DisplayName = "Help"
                .SyntaxPosition = syntaxPosition
                .Switch = "?"
                .Index = index
                ' Help has no FullName and no child collection, and it is the only entry here
                ' flagged ExecuteOnDBLClick.
                .ExecuteOnDBLClick = True
            End With
            ''''''''''''''''''''''''''''''''

            '''' IP listen Item '''''''
            index += 1
            ReDim Preserve .Item(index)
            With .Item(index)
                .DisplayName = "IP listen"
                .FullName = "Add IP address to the IP listen list"
                .SyntaxPosition = syntaxPosition
                .Switch = "iplisten"
                .Index = index
                .SubCommandsCollection = InitializeNetshHTTPAddIPListenData()
            End With
            ''''''''''''''''''''''''''''''''


            '''' SSL certificate Item '''''''
            index += 1
            ReDim Preserve .Item(index)
            With .Item(index)
                .DisplayName = "SSL certificate"
                .FullName = "Add Secure Sockets Layer server certificate bindings"
                .SyntaxPosition = syntaxPosition
                .Switch = "sslcert"
                .Index = index
                .SubCommandsCollection = InitializeNetshHTTPAddSSLCertificateData()
            End With
            ''''''''''''''''''''''''''''''''


            '''' Timeout Item '''''''
            index += 1
            ReDim Preserve .Item(index)
            With .Item(index)
                .DisplayName = "Timeout"
                .FullName = "Add a global timeout to the service"
                .SyntaxPosition = syntaxPosition
                .Switch = "timeout"
                .Index = index
                .SubCommandsCollection = InitializeNetshHTTPAddTimeoutData()
            End With
            ''''''''''''''''''''''''''''''''


            '''' URL ACL Item '''''''
            index += 1
            ReDim Preserve .Item(index)
            With .Item(index)
                .DisplayName = "URL ACL"
                .FullName = "Add URL reservation entry"
                .SyntaxPosition = syntaxPosition
                .Switch = "urlacl"
                .Index = index
                .SubCommandsCollection = InitializeNetshHTTPAddURL_ACLData()
            End With
            ''''''''''''''''''''''''''''''''

            .Count = index + 1

            Return CommandItemCollection
        End With
    End Function

End Module
