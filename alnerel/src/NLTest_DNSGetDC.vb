''' <summary>
''' Builds the option list for the NLTest /dnsgetdc: command as a leaf collection: a server switch
''' and a domain switch taken from shared initializers, then seven checkbox flags. Each entry is
''' added by growing the Item array by one with ReDim Preserve. It is then stamped with its array
''' slot as Index and a SyntaxPosition that rises by one per entry. The collection is marked as a
''' branch end with nothing selected, and Count is set once, after the last entry.
''' </summary>
Module NLTest_DNSGetDC
    Public Function InitializeNLTestDNSGetDCData() As MyCommandItemCollection
        Dim empty As New MyCommandItemCollection  'Contains empty item
        empty.ExtractDataOfSelectedItemOnly = False 'Always return value in empty item
        empty.IsEndOfBranch = True
        ' -1 lies outside the array's 0-based range, so no entry starts out selected.
        empty.CurrentlySelectedItemIndex = -1


        Dim item As New MyCommandItem
        ' index starts at -1 so the first increment gives slot 0; after the last entry it equals
        ' the highest slot, which is why Count is index + 1.
        Dim index As Integer = -1
        ' syntaxPosition is raised before each entry is stored, so the first entry gets 2; the
        ' nine entries here take 2 through 10.
        Dim syntaxPosition As Integer = 1

        ''''''''''''''''''''''''''''''''''
        ' COMMON SWITCHES FOR ALL SYNTAXES
        ''''''''''''''''''''''''''''''''''
        index = index + 1
        syntaxPosition = syntaxPosition + 1
        ' The slot must exist before the shared server entry is stored into it, and Preserve keeps
        ' entries already added.
        ReDim Preserve empty.Item(index)
        empty.Item(index) = _NLTest_server_Shared_Switch.InitializeNLTestServerSharedSwitchData
        ' Index and SyntaxPosition are set after the shared initializer returns, so this file's
        ' numbering replaces whatever values it supplied.
        empty.Item(index).Index = index
        empty.Item(index).SyntaxPosition = syntaxPosition

        index = index + 1
        syntaxPosition = syntaxPosition + 1
        ReDim Preserve empty.Item(index)
        empty.Item(index) = _NLTest_Domain_Shared_Switch.InitializeNLTestDomainSharedSwitchData
        empty.Item(index).Index = index
        empty.Item(index).SyntaxPosition = syntaxPosition
        ' This entry carries /dnsgetdc: in place of whatever Switch the shared domain initializer
        ' set.
        empty.Item(index).Switch = "/dnsgetdc:"


        index = index + 1
        syntaxPosition = syntaxPosition + 1
        ' item is reassigned from InitializeMyCommandItem for each flag, so every entry starts
        ' from that function's defaults rather than the previous entry's settings.
        item = InitializeMyCommandItem()
        item.Index = index
        item.DisplayName = "PDC"
        item.Switch = "/pdc"
        ' The seven flags below are all checkboxes with the group 2 colour and differ only in
        ' name, switch and position (PDC 4, GC 5, KDC 6, Writable 7, LDAP Only 8, Force 9, Site
        ' Spec 10).
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve empty.Item(index)
        empty.Item(index) = item

        index = index + 1
        syntaxPosition = syntaxPosition + 1
        item = InitializeMyCommandItem()
        item.Index = index
        item.DisplayName = "GC"
        item.Switch = "/gc"
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve empty.Item(index)
        empty.Item(index) = item

        index = index + 1
        syntaxPosition = syntaxPosition + 1
        item = InitializeMyCommandItem()
        item.Index = index
        item.DisplayName = "KDC"
        item.Switch = "/kdc"
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve empty.Item(index)
        empty.Item(index) = item

        index = index + 1
        syntaxPosition = syntaxPosition + 1
        item = InitializeMyCommandItem()
        item.Index = index
        item.DisplayName = "Writable"
        item.Switch = "/writable"
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve empty.Item(index)
        empty.Item(index) = item

        index = index + 1
        syntaxPosition = syntaxPosition + 1
        item = InitializeMyCommandItem()
        item.Index = index
        item.DisplayName = "LDAP Only"
        item.Switch = "/ldaponly"
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve empty.Item(index)
        empty.Item(index) = item

        index = index + 1
        syntaxPosition = syntaxPosition + 1
        item = InitializeMyCommandItem()
        item.Index = index
        item.DisplayName = "Force"
        item.Switch = "/force"
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve empty.Item(index)
        empty.Item(index) = item

        index = index + 1
        syntaxPosition = syntaxPosition + 1
        item = InitializeMyCommandItem()
        item.Index = index
        item.DisplayName = "Site Spec"
        item.Switch = "/sitespec"
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve empty.Item(index)
        empty.Item(index) = item


        '''''''''''''''''''''''''''''
        ' STOP ADDING ITEMS HERE
        '''''''''''''''''''''''''''''
        empty.Count = index + 1

        ' index ends at 8, so Count was set to 9, one per slot from 0 to 8.
        Return empty
    End Function
End Module
