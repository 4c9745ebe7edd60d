''' <summary>
''' Builds the seven-entry menu for the Show entry of the HTTP command at syntax position 4, one
''' level below the parent menu's position 3. Cache state, Service state, SSL certificate and URL
''' ACL run on double-click and also carry a nested parameter collection built by another
''' initializer. Help, IP listen and Timeout run on double-click and have no nested data. As in the
''' parent menu, only the selected entry's data is extracted and no entry starts selected.
''' </summary>
Module Netsh_HTTP_Show

  Public Function InitializeNetshHTTPShowData() As MyCommandItemCollection
    Dim mci As New MyCommandItemCollection
    mci.ExtractDataOfSelectedItemOnly = True
    mci.CurrentlySelectedItemIndex = -1

    Dim i As Integer = -1
    ' Position 4 is one deeper than the parent menu's 3. The SSL certificate, service state and
    ' URL ACL collections also start from 4 and step to 5 before their first item.
    Dim synPos As Integer = 4

    i += 1
    ReDim Preserve mci.Item(i)
    mci.Item(i).DisplayName = "Cache state"
    mci.Item(i).FullName = "List Cached URI Resources And Their Associated Properties"
    mci.Item(i).SyntaxPosition = synPos
    mci.Item(i).Switch = "cachestate"
    mci.Item(i).Index = i
    mci.Item(i).ExecuteOnDBLClick = True
    mci.Item(i).SubCommandsCollection = InitializeNetshHTTPShowCacheStateData()

    i += 1
    ReDim Preserve mci.Item(i)
    mci.Item(i).DisplayName = "Help"
    mci.Item(i).SyntaxPosition = synPos
    ' Help here uses the switch "?", while the parent HTTP menu's Help entry uses "help".
    mci.Item(i).Switch = "?"
    mci.Item(i).Index = i
    mci.Item(i).ExecuteOnDBLClick = True

    i += 1
    ReDim Preserve mci.Item(i)
    mci.Item(i).DisplayName = "IP listen"
    mci.Item(i).FullName = "Display All IP Addresses In IP Listen List"
    mci.Item(i).SyntaxPosition = synPos
    mci.Item(i).Switch = "iplisten"
    mci.Item(i).Index = i
    mci.Item(i).ExecuteOnDBLClick = True

    i += 1
    ReDim Preserve mci.Item(i)
    mci.Item(i).DisplayName = "Service state"
    mci.Item(i).FullName = "Show Snapshot Of The HTTP Service"
    mci.Item(i).SyntaxPosition = synPos
    mci.Item(i).Switch = "servicestate"
    mci.Item(i).Index = i
    mci.Item(i).ExecuteOnDBLClick = True
    mci.Item(i).SubCommandsCollection = InitializeNetshHTTPShowServiceStateData()

    i += 1
    ReDim Preserve mci.Item(i)
    mci.Item(i).DisplayName = "SSL certificate"
    mci.Item(i).FullName = "Display SSL Certificate Bindings For An IP Address And Port"
    mci.Item(i).SyntaxPosition = synPos
    mci.Item(i).Switch = "sslcert"
    mci.Item(i).Index = i
    mci.Item(i).ExecuteOnDBLClick = True
    mci.Item(i).SubCommandsCollection = InitializeNetshHTTPShowSSLCertificateData()

    i += 1
    ReDim Preserve mci.Item(i)
    mci.Item(i).DisplayName = "Timeout"
    mci.Item(i).FullName = "Show The Timeout Values Of The HTTP Service"
    mci.Item(i).SyntaxPosition = synPos
    mci.Item(i).Switch = "timeout"
    mci.Item(i).Index = i
    mci.Item(i).ExecuteOnDBLClick = True

    i += 1
    ReDim Preserve mci.Item(i)
    mci.Item(i).DisplayName = "URL ACL"
    mci.Item(i).FullName = "Display URL Namespace Reservations"
    mci.Item(i).SyntaxPosition = synPos
    mci.Item(i).Switch = "urlacl"
    mci.Item(i).Index = i
    mci.Item(i).ExecuteOnDBLClick = True
    mci.Item(i).SubCommandsCollection = InitializeNetshHTTPShowURL_ACLData()
    ' Count must equal the number of filled slots: seven entries leave i at 6, so Count is 7.
    mci.Count = i + 1 ' important !!

    Return mci
  End Function
End Module
