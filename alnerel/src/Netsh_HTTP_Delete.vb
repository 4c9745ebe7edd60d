''' <summary>
''' Builds the menu level that lists what can follow the delete keyword of a netsh http command:
''' cache, help, iplisten, sslcert, timeout and urlacl. Each entry carries its display text and a
''' switch. Every entry except help gets a child collection, built on the spot by a builder
''' function, so the full delete tree exists once this returns.
''' </summary>
Module Netsh_HTTP_Delete

    Public Function InitializeNetshHTTPDeleteData() As MyCommandItemCollection

        Dim CommandItemCollection As New MyCommandItemCollection
        With CommandItemCollection
            .ExtractDataOfSelectedItemOnly = True
            ' -1 is an index no entry holds, so no entry starts out selected.
            .CurrentlySelectedItemIndex = -1

            Dim index As Integer = -1
            ' All six entries share position 4, which is never raised here; the child lists number
            ' their own parameters from 5.
            Dim syntaxPosition As Integer = 4


            '''' Cache Item '''''''
            index += 1
            ' ReDim Preserve extends the array to index and keeps the earlier entries. The new
            ' element is then filled in place through With.
            ReDim Preserve .Item(index)
            With .Item(index)
                .DisplayName = "Cache"
                .FullName = "Delete entries from HTTP service kernel URI cache"
                .SyntaxPosition = syntaxPosition
                .Switch = "cache"
                .Index = index
                .SubCommandsCollection = InitializeNetshHTTPDeleteCacheData()
            End With
            ''''''''''''''''''''''''''''''''

            '''' Help Item'''''''''''''''''
            index += 1
            ' Unlike the other entries, help has no FullName and no child collection, and it is
            ' the only one flagged ExecuteOnDBLClick.
            ReDim Preserve .Item(index)
            With .Item(index)
                .DisplayName = "Help"
                .SyntaxPosition = syntaxPosition
                .Switch = "?"
                .Index = index
                .ExecuteOnDBLClick = True
            End With
            ''''''''''''''''''''''''''''''''

            '''' IP listen Item '''''''
            index += 1
            ReDim Preserve .Item(index)
            With .Item(index)
                .DisplayName = "IP listen"
                .FullName = "Delete IP address from the IP listen list"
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
                .FullName = "Delete Secure Sockets Layer server certificate bindings"
                .SyntaxPosition = syntaxPosition
                .Switch = "sslcert"
                .Index = index
                .SubCommandsCollection = InitializeNetshHTTPDeleteSSLCertificateData()
            End With
            ''''''''''''''''''''''''''''''''


            '''' Timeout Item '''''''
            index += 1
            ReDim Preserve .Item(index)
            With .Item(index)
                .DisplayName = "Timeout"
                .FullName = "Delete global timeout"
                .SyntaxPosition = syntaxPosition
                .Switch = "timeout"
                .Index = index
                .SubCommandsCollection = InitializeNetshHTTPDeleteTimeoutData()
            End With
            ''''''''''''''''''''''''''''''''


            '''' URL ACL Item '''''''
            index += 1
            ReDim Preserve .Item(index)
            With .Item(index)
                .DisplayName = "URL ACL"
                .FullName = "Delete URL reservation entry"
                .SyntaxPosition = syntaxPosition
                .Switch = "urlacl"
                .Index = index
                .SubCommandsCollection = InitializeNetshHTTPDeleteURL_ACLData()
            End With
            ''''''''''''''''''''''''''''''''

            .Count = index + 1

            ' Six entries leave index at 5, so Count was set to 6 just above.
            Return CommandItemCollection
        End With
    End Function

End Module
