Module Netsh_HTTP_Add_SSLCertificate
    ''' <summary>
    ''' Builds the option list for "netsh http add sslcert". It holds thirteen options in command
    ''' order, then a Help entry, so there are fourteen items in all. Each call returns a new
    ''' collection.
    ''' </summary>
    Public Function InitializeNetshHTTPAddSSLCertificateData() As MyCommandItemCollection
        'Add SSL certificate
        'Adds a new SSL certificate to a specified IP address.
        'Parameters
        'ipport=IPAddress:Port
        'Required. Specifies the IP address and port number of the SSL certificate to be added. Use the full IP address. Netsh.exe will not add an SSL certificate to a partial bind.

        '           certhash=HexadecimalString
        'Required.Specifies the Hexadecimal SHA1 hash of the certificate to be stored in the certificate store.

        '                      appid=AppId
        'Required.Specifies a GUID that represents the application which owns the SSL certificate.

        '                                   certstorename=CertificateStoreName
        'Optional. Specifies the name of the certificate store to look for the available certificates.If this parameter is not specified, "MY" is used by default.

        '                                                           verifyclientcertrevocation=enable
        'Optional. Forces the Hypertext Transfer Protocol (HTTP) driver, Http.sys, to verify that the client certificates, when received, are not revoked.

        '                                                                              verifyrevocationwithcachedclientcertonly=enable
        'Optional. Forces Http.sys to verify revocation using only the cached certificate revocation lists (CRLs) on the computer.When this value is enabled, no attempt is made to download the latest CRL.

        '                                                                                                         usagecheck=enable
        'Optional. Forces Http.sys to validate the certificate for proper usage.This includes Extended Key Usage constraints, Key Usage constraints, and validity periods for the certificate.

        '                                                                                                                      revocationfreshnesstime=Milliseconds
        'Optional. Specifies the amount of time, in seconds, that Http.sys uses to verify certificate revocation.This value overrides the value specified in the registry.If no value is specified, the registry value is used. For more information, click the article number that follows. The article is available on Microsoft Support Web site. For more information about Knowledge Base articles, click Support in the Help and Support Center.
        '   For more information on this setting, see KB Article 888661 (http://support.microsoft.com/kb/888661/).

        '                                                                                                                                            urlretrievaltimeout=URL
        '                                                                                                                                            Optional. Specifies the amount of time, in milliseconds, that Http.sys uses to retrieve a URL. This value overrides the value specified in the registry. If no value is specified, the registry value is used. For more information, click the article number that follows. The article is available on Microsoft Support Web site. For more information about Knowledge Base articles, click Support in the Help and Support Center.
        'For more information on this setting, see KB Article 888661 (http://support.microsoft.com/kb/888661/).

        '                                                                                                                                                                     sslctlidentifier=IdentifierString
        'Optional. Specifies the name of the certificate trust list (CTL) to check for the specified client certificate.

        '                                                                                                                                                                                           sslctlstorename=CTLStoreName
        'Optional. Specifies the name of the certificate store that holds the CTL specified by SslCtlIdentifierString.

        '                                                                                                                                                                                                                        dsmapperusage=enable
        'Optional. Forces Http.sys to verify the specified client certificate with the user's account by using IIS Directory Service Mapper (UL_ENABLE_DS_MAPPER_USAGE_HTTP). If ClientCertNegotiation is disabled, the SSL type HttpServerCertBinding is not applicable; otherwise, it is a setting for certificate authentication.

        '                                                                                                                                                                                                                                                        clientcertnegotiation=enable
        'Optional. Specifies that negotiation with a client should include a request for a client certificate. If ClientCertNegotiation is disabled, the SSL type HttpServerCertBinding is not applicable; otherwise, it is a setting for certificate authentication.
        '
        'Remarks
        'This command can only be used on computers that are running the W2003 or Windows Vista operating systems.

        '
        'Examples
        'To add an SSL certificate with a hash value of an appropriate certificate, defined IP address, and application GUID, type:
        'netsh http add sslcert ipport=0.0.0.0:443 certhash=b66938ad22f69d18a453ac5161ae248badcede5e appid={00112233-4455-6677-8899-AABBCCDDEEFF}
        '
        'To replace the default certificate verification procedures and force frequent certificate verification and revocation checking for client certificates during client certificate negotiation, type:
        '
        'netsh http add sslcert ipport=0.0.0.0:443 certhash=0102030405060708090a0102030405060708090a appid={00112233-4455-6677-8899-AABBCCDDEEFF} certstorename=MyStoreName verifyclientcertrevocation=enable
        '   verifyrevocationwithcachedclientcertonly=enable usagecheck=enable revocationfreshnesstime=0 sslctlidentifier=MyCTLIdentifier sslctlstorename=MyCTLStoreName dsmapperusage=enable
        '   clientcertnegotiation=enable

        Dim o As MyCommandItem
        Dim i As New MyCommandItemCollection
        ' False here, unlike the firewall menus that set True. Each item in this list has its own
        ' syntax position rather than all of them sharing one.
        i.ExtractDataOfSelectedItemOnly = False
        i.IsEndOfBranch = True
        ' -1 means nothing is selected yet. The counter p below also starts at -1, so the first
        ' item lands at index 0.
        i.CurrentlySelectedItemIndex = -1
        o = New MyCommandItem
        ' p is the last filled index and is raised at the top of each block. Indexes run 0 to 12
        ' for the options and 13 for Help.
        Dim p As Integer = -1
        ' m evaluates to 4 and is raised before each item, so ipport gets SyntaxPosition 5 and
        ' clientcertnegotiation gets 17. Every item gets its own position, so moving a block also
        ' moves its switch in the syntax order.
        Dim m As Integer = 0 + 3 + 1

        'Add SSL certificate
        'Adds a new SSL certificate to a specified IP address.
        'Parameters
        'ipport=IPAddress:Port
        'Required. Specifies the IP address and port number of the SSL certificate to be added. Use the full IP address. Netsh.exe will not add an SSL certificate to a partial bind.
        'certhash=HexadecimalString
        'Required.Specifies the Hexadecimal SHA1 hash of the certificate to be stored in the certificate store.
        'appid=AppId
        'Required.Specifies a GUID that represents the application which owns the SSL certificate.
        'certstorename=CertificateStoreName
        'Optional. Specifies the name of the certificate store to look for the available certificates.If this parameter is not specified, "MY" is used by default.
        'verifyclientcertrevocation=enable
        'Optional. Forces the Hypertext Transfer Protocol (HTTP) driver, Http.sys, to verify that the client certificates, when received, are not revoked.
        'verifyrevocationwithcachedclientcertonly=enable
        'Optional. Forces Http.sys to verify revocation using only the cached certificate revocation lists (CRLs) on the computer.When this value is enabled, no attempt is made to download the latest CRL.
        'usagecheck=enable
        'Optional. Forces Http.sys to validate the certificate for proper usage.This includes Extended Key Usage constraints, Key Usage constraints, and validity periods for the certificate.
        'revocationfreshnesstime=Milliseconds
        'Optional. Specifies the amount of time, in seconds, that Http.sys uses to verify certificate revocation.This value overrides the value specified in the registry.If no value is specified, the registry value is used. For more information, click the article number that follows. The article is available on Microsoft Support Web site. For more information about Knowledge Base articles, click Support in the Help and Support Center.
        '   For more information on this setting, see KB Article 888661 (http://support.microsoft.com/kb/888661/).
        'urlretrievaltimeout=URL
        'Optional. Specifies the amount of time, in milliseconds, that Http.sys uses to retrieve a URL. This value overrides the value specified in the registry. If no value is specified, the registry value is used. For more information, click the article number that follows. The article is available on Microsoft Support Web site. For more information about Knowledge Base articles, click Support in the Help and Support Center.
        'For more information on this setting, see KB Article 888661 (http://support.microsoft.com/kb/888661/).
        'sslctlidentifier=IdentifierString
        'Optional. Specifies the name of the certificate trust list (CTL) to check for the specified client certificate.
        'sslctlstorename=CTLStoreName
        'Optional. Specifies the name of the certificate store that holds the CTL specified by SslCtlIdentifierString.
        'dsmapperusage=enable
        'Optional. Forces Http.sys to verify the specified client certificate with the user's account by using IIS Directory Service Mapper (UL_ENABLE_DS_MAPPER_USAGE_HTTP). If ClientCertNegotiation is disabled, the SSL type HttpServerCertBinding is not applicable; otherwise, it is a setting for certificate authentication.
        'clientcertnegotiation=enable
        'Optional. Specifies that negotiation with a client should include a request for a client certificate. If ClientCertNegotiation is disabled, the SSL type HttpServerCertBinding is not applicable; otherwise, it is a setting for certificate authentication.


        o = InitializeMyCommandItem()
        ' Both counters must rise together at the top of every block. Skipping either one shifts
        ' Index or SyntaxPosition for every later item.
        p += 1
        m += 1
        o.Index = p
        o.DisplayName = "IP Address:Port"
        o.Switch = "ipport="
        o.InputControlType = InputControlTypeEnum.TextBox
        ' Only ipport, certhash and appid set IsRequired.
        o.IsRequired = True
        ' Every switch in this list ends in "=", and every option sets this flag along with it.
        ' Keep the two together when adding an option.
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = m
        ' ReDim Preserve grows the array to p + 1 slots and keeps the earlier items. It must run
        ' before the assignment below, or Item(p) is out of range.
        ReDim Preserve i.Item(p)
        i.Item(p) = o

        o = InitializeMyCommandItem()
        p += 1
        m += 1
        o.Index = p
        o.DisplayName = "Certificate Hash"
        o.Switch = "certhash="
        o.InputControlType = InputControlTypeEnum.TextBox
        o.IsRequired = True
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = m
        ReDim Preserve i.Item(p)
        i.Item(p) = o

        o = InitializeMyCommandItem()
        p += 1
        m += 1
        o.Index = p
        o.DisplayName = "Owning Application GUID"
        o.Switch = "appid="
        o.InputControlType = InputControlTypeEnum.TextBox
        o.IsRequired = True
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = m
        ReDim Preserve i.Item(p)
        i.Item(p) = o


        ' From certstorename on, no option sets IsRequired. They are left as
        ' InitializeMyCommandItem returned them.
        o = InitializeMyCommandItem()
        p += 1
        m += 1
        o.Index = p
        o.DisplayName = "Certificate Store Name"
        o.Switch = "certstorename="
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = m
        ReDim Preserve i.Item(p)
        i.Item(p) = o

        o = InitializeMyCommandItem()
        p += 1
        m += 1
        o.Index = p
        o.DisplayName = "Verify Client Certificate Revocation"
        o.Switch = "verifyclientcertrevocation="
        o.InputControlType = InputControlTypeEnum.ComboBox
        ' An upper bound of 1 gives two slots, 0 and 1, which matches Count = 2. Adding a third
        ' choice means raising both values.
        ReDim o.ComboBoxItems.Item(1)
        o.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        ' The choices pass enable or disable to netsh. Only the labels differ between the combos
        ' in this file: Yes/No, On/Off and Enable/Disable.
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Yes"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enable"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "No"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disable"
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = m
        ReDim Preserve i.Item(p)
        i.Item(p) = o

        o = InitializeMyCommandItem()
        p += 1
        m += 1
        o.Index = p
        o.DisplayName = "Verify Revocation With Cached Client Certificate Only"
        o.Switch = "verifyrevocationwithcachedclientcertonly="
        o.InputControlType = InputControlTypeEnum.ComboBox
        ReDim o.ComboBoxItems.Item(1)
        o.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Yes"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enable"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "No"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disable"
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = m
        ReDim Preserve i.Item(p)
        i.Item(p) = o

        o = InitializeMyCommandItem()
        p += 1
        m += 1
        o.Index = p
        o.DisplayName = "Usage Check"
        o.Switch = "usagecheck="
        ' Same two-slot pattern as above, with On and Off as the labels.
        o.InputControlType = InputControlTypeEnum.ComboBox
        ReDim o.ComboBoxItems.Item(1)
        o.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "On"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enable"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Off"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disable"
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = m
        ReDim Preserve i.Item(p)
        i.Item(p) = o

        o = InitializeMyCommandItem()
        p += 1
        m += 1
        o.Index = p
        o.DisplayName = "Revocation Freshness Time (Seconds)"
        o.Switch = "revocationfreshnesstime="
        ' A plain text box: nothing in this list limits the entry to digits or to any range.
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = m
        ReDim Preserve i.Item(p)
        i.Item(p) = o

        o = InitializeMyCommandItem()
        p += 1
        m += 1
        o.Index = p
        o.DisplayName = "URL Retrieval Timeout (Milliseconds)"
        o.Switch = "urlretrievaltimeout="
        ' Also a plain text box with no numeric check in this list.
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = m
        ReDim Preserve i.Item(p)
        i.Item(p) = o

        o = InitializeMyCommandItem()
        p += 1
        m += 1
        o.Index = p
        o.DisplayName = "SSL CTL Identifier"
        o.Switch = "sslctlidentifier="
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = m
        ReDim Preserve i.Item(p)
        i.Item(p) = o

        o = InitializeMyCommandItem()
        p += 1
        m += 1
        o.Index = p
        o.DisplayName = "SSL CTL Store Name"
        o.Switch = "sslctlstorename="
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = m
        ReDim Preserve i.Item(p)
        i.Item(p) = o

        o = InitializeMyCommandItem()
        p += 1
        m += 1
        o.Index = p
        o.DisplayName = "DS Mapper Usage"
        o.Switch = "dsmapperusage="
        ' Same two-slot enable/disable pattern, with Enable and Disable as the labels.
        o.InputControlType = InputControlTypeEnum.ComboBox
        ReDim o.ComboBoxItems.Item(1)
        o.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enable"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enable"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disable"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disable"
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = m
        ReDim Preserve i.Item(p)
        i.Item(p) = o

        o = InitializeMyCommandItem()
        p += 1
        m += 1
        o.Index = p
        o.DisplayName = "Client Certificate Negotiation"
        o.Switch = "clientcertnegotiation="
        o.InputControlType = InputControlTypeEnum.ComboBox
        ReDim o.ComboBoxItems.Item(1)
        o.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enable"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enable"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disable"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disable"
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = m
        ReDim Preserve i.Item(p)
        i.Item(p) = o


        ' Help is built with New rather than InitializeMyCommandItem and gets no InputControlType.
        ' Its SyntaxPosition of 18 is one past the last option, which keeps "/?" at the end.
        Dim n As New MyCommandItem
        p += 1
        m += 1
        n.Index = p
        n.DisplayName = "Help"
        n.Switch = "/?"
        n.ExecuteOnDBLClick = True
        n.PermanentBgColor = globalHelpItemBackgroundColoR_
        n.IsHelpItem = True
        n.SyntaxPosition = m
        ReDim Preserve i.Item(p)
        i.Item(p) = n

        ' Count is set once, after Help, to p + 1 = 14. It must equal the array length.
        i.Count = p + 1
        Return i
    End Function
End Module


Module Netsh_HTTP_Add_IPListen
    ''' <summary>
    ''' Builds the option list for "netsh http add iplisten": ipaddress at index 0 and position 5,
    ''' then Help at index 1 and position 6, giving a Count of 2.
    ''' </summary>
    Public Function InitializeNetshHTTPAddIPListenData() As MyCommandItemCollection
        'Add IPListen command. Adds a new IP address to the listener management service. Use the full IP address such as 0.0.0.0:80, 127.0.0.1:80, or [::]:80. Netsh.exe will not add an IP registration for a partial bind. The user must be logged on as a member of the Administrators group to run this command.
        'IpAddressString Parameter
        'Required. Specifies the full IP address to add to the management service.

        Dim o As MyCommandItem
        Dim i As New MyCommandItemCollection
        i.ExtractDataOfSelectedItemOnly = False
        i.IsEndOfBranch = True
        i.CurrentlySelectedItemIndex = -1
        o = New MyCommandItem
        Dim p As Integer = -1
        ' Same start value of 4 as the sslcert list, so ipaddress also sits at position 5.
        Dim m As Integer = 0 + 3 + 1

        o = InitializeMyCommandItem()
        p += 1
        m += 1
        o.Index = p
        o.DisplayName = "IP Address"
        o.Switch = "ipaddress="
        o.InputControlType = InputControlTypeEnum.TextBox
        ' The only option here, and it is required.
        o.IsRequired = True
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = m
        ReDim Preserve i.Item(p)
        i.Item(p) = o


        Dim n As New MyCommandItem
        p += 1
        m += 1
        n.Index = p
        n.DisplayName = "Help"
        n.Switch = "/?"
        n.ExecuteOnDBLClick = True
        n.PermanentBgColor = globalHelpItemBackgroundColoR_
        n.IsHelpItem = True
        n.SyntaxPosition = m
        ReDim Preserve i.Item(p)
        i.Item(p) = n

        ' p is 1 after Help, so Count is 2.
        i.Count = p + 1
        Return i
    End Function
End Module
