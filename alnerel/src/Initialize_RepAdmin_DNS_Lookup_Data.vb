Module Initialize_RepAdmin_DNS_Lookup_Data

    ''' <summary>
    ''' Builds the two-way choice for "/dnslookup": one branch for an IP address and one for a host
    ''' name, each with its own field list.
    ''' </summary>
    Public Function InitializeRepAdminDNSLookupData() As MyCommandItemCollection

        'here we initialize the data for the "/dnslookup" subcommand of "repadmin.exe" program
        Dim C As New MyCommandItemCollection
        ' True here, where one branch is picked. The leaf lists set False instead.
        C.ExtractDataOfSelectedItemOnly = True
        C.CurrentlySelectedItemIndex = -1

        Dim CI As New MyCommandItem
        Dim x As Integer = -1

        'now list the commandItem
        '---------------------------------------------------------------------------
        globalNextSyntaxPosition_ += 1
        CI = InitializeMyCommandItem()
        x += 1 'the key must be this automatic sequential number
        CI.Index = x
        CI.DisplayName = "IP address"
        CI.Description = ""
        CI.Switch = "/alias"
        ' The child initializer reads globalNextSyntaxPosition_ while it is still raised by one. Its
        ' local position then adds one more, so its first field sits at base + 2.
        CI.SubCommandsCollection = InitializeRepAdminDNSLookupIPAddressData()
        CI.SyntaxPosition = globalNextSyntaxPosition_

        ReDim Preserve C.Item(x)
        C.Item(x) = CI
        '---------------------------------------------------------------------------
        CI = InitializeMyCommandItem()
        x += 1 'the key must be this automatic sequential number
        CI.Index = x
        CI.DisplayName = "Host name"
        CI.Description = ""
        CI.SubCommandsCollection = InitializeRepAdminDNSLookupHostNameData()
        ' Both branch items share the same position.
        CI.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve C.Item(x)
        C.Item(x) = CI

        C.Count = x + 1
        ' Undoes the raise above, so callers get back the value they had. It must stay after both
        ' child initializers have run.
        globalNextSyntaxPosition_ -= 1

        Return C

    End Function
End Module
