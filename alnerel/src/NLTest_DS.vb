''' <summary>
''' Builds the menu level listing NLTest's directory-service commands, one entry per command, each
''' holding a nested sub-command collection built by another module's initializer. Unlike the leaf
''' collections, every entry here gets the same SyntaxPosition, and ExtractDataOfSelectedItemOnly is
''' set True rather than False. Entries are added one at a time by growing the Item array with ReDim
''' Preserve and then filling the new slot field by field. Count is assigned once, after all eight
''' commands.
''' </summary>
Module NLTest_DS
    Public Function InitializeNLTestDSData() As MyCommandItemCollection
        Dim empty As MyCommandItemCollection
        empty.ExtractDataOfSelectedItemOnly = True
        ' -1 is outside the 0-based array, so no command starts out selected.
        empty.CurrentlySelectedItemIndex = -1
        Dim index As Integer = -1
        ' syntaxPosition is never incremented, so all eight commands share position 3.
        Dim syntaxPosition As Integer = 3

        ''''''''''''''NEW ITEM
        index = index + 1
        ' Fields are written straight into empty.Item(index) rather than through a separate item
        ' variable, so they can only be set after this line has created the slot.
        ReDim Preserve empty.Item(index)
        empty.Item(index).DisplayName = "Deregister DNS"
        empty.Item(index).FullName = "De-register DC-specific DNS records for specified Domain controller"
        empty.Item(index).SyntaxPosition = syntaxPosition
        empty.Item(index).Switch = "/dsderegdns"
        empty.Item(index).Index = index
        ' The nested collection is built here, so building this level also builds every collection
        ' beneath it.
        empty.Item(index).SubCommandsCollection = NLTestDS_DeregDNS.InitializeNLTestDSDeregDNSData()

        ''''''''''''''NEW ITEM
        index = index + 1
        ReDim Preserve empty.Item(index)
        empty.Item(index).DisplayName = "Get DC"
        empty.Item(index).FullName = "Call DsGetDcOpen/Next/Close"
        empty.Item(index).SyntaxPosition = syntaxPosition
        empty.Item(index).Switch = "/dsgetdc"
        empty.Item(index).Index = index
        empty.Item(index).SubCommandsCollection = NLTest_DSGetDC.InitializeNLTestDSGetDCData()

        ''''''''''''''NEW ITEM
        index = index + 1
        ReDim Preserve empty.Item(index)
        empty.Item(index).DisplayName = "Get FTI"
        empty.Item(index).FullName = "Call DsGetForestTrustInformation"
        empty.Item(index).SyntaxPosition = syntaxPosition
        empty.Item(index).Switch = "/dsgetfti"
        empty.Item(index).Index = index
        empty.Item(index).SubCommandsCollection = NLTest_DSGetFTI.InitializeNLTestDSGetFTIData()

        ''''''''''''''NEW ITEM
        index = index + 1
        ReDim Preserve empty.Item(index)
        empty.Item(index).DisplayName = "Get Site"
        empty.Item(index).FullName = "Call DsGetSiteName"
        empty.Item(index).SyntaxPosition = syntaxPosition
        empty.Item(index).Switch = "/dsgetsite"
        empty.Item(index).Index = index
        ' ExecuteOnDBLClick is set on Get Site and every command after it; Deregister DNS, Get DC
        ' and Get FTI leave it at its default.
        empty.Item(index).ExecuteOnDBLClick = True
        ' Get Site, Query DNS, Register DNS and Get site covrg all take their nested collection
        ' from InitializeNLTestDSGetSiteData, each through its own call.
        empty.Item(index).SubCommandsCollection = Initialize_NLTest_DS_Get_Site_Data.InitializeNLTestDSGetSiteData()


        ''''''''''''''NEW ITEM
        index = index + 1
        ReDim Preserve empty.Item(index)
        empty.Item(index).DisplayName = "Query DNS"
        empty.Item(index).FullName = "Query the status of the last update for all DC-specific DNS records"
        empty.Item(index).SyntaxPosition = syntaxPosition
        empty.Item(index).Switch = "/dsquerydns"
        empty.Item(index).Index = index
        empty.Item(index).ExecuteOnDBLClick = True
        empty.Item(index).SubCommandsCollection = Initialize_NLTest_DS_Get_Site_Data.InitializeNLTestDSGetSiteData()


        ''''''''''''''NEW ITEM
        index = index + 1
        ReDim Preserve empty.Item(index)
        empty.Item(index).DisplayName = "Register DNS"
        empty.Item(index).FullName = "Force registration of all DC-specific DNS records"
        empty.Item(index).SyntaxPosition = syntaxPosition
        empty.Item(index).Switch = "/dsregdns"
        empty.Item(index).Index = index
        empty.Item(index).ExecuteOnDBLClick = True
        empty.Item(index).SubCommandsCollection = Initialize_NLTest_DS_Get_Site_Data.InitializeNLTestDSGetSiteData()


        ''''''''''''''NEW ITEM
        index = index + 1
        ReDim Preserve empty.Item(index)
        empty.Item(index).DisplayName = "Get site covrg"
        empty.Item(index).FullName = "Call DS Get DC Site Coverage"
        empty.Item(index).SyntaxPosition = syntaxPosition
        empty.Item(index).Switch = "/dsgetsitecov"
        empty.Item(index).Index = index
        empty.Item(index).ExecuteOnDBLClick = True
        empty.Item(index).SubCommandsCollection = Initialize_NLTest_DS_Get_Site_Data.InitializeNLTestDSGetSiteData()


        ''''''''''''''NEW ITEM
        index = index + 1
        ReDim Preserve empty.Item(index)
        empty.Item(index).DisplayName = "Address to site"
        empty.Item(index).FullName = "Call DS Address To Site Names Ex"
        empty.Item(index).SyntaxPosition = syntaxPosition
        ' This is the only switch in this collection ending in a colon, like /dnsgetdc: in the
        ' DNSGetDC collection.
        empty.Item(index).Switch = "/dsaddresstosite:"
        empty.Item(index).Index = index
        empty.Item(index).ExecuteOnDBLClick = True
        ' Address to site is the one double-click command given its own initializer instead of the
        ' site data used by the four before it.
        empty.Item(index).SubCommandsCollection = Initialize_NLTest_DS_Address_To_Site_Data.InitializeNLTestDSAddressToSiteData()


        ' index ends at 7 after the eighth command, giving Count 8; Count is not updated during
        ' the additions, only here.
        empty.Count = index + 1
        Return empty
    End Function
End Module
