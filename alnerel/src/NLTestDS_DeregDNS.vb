''' <summary>
''' Builds a five-entry argument list: a shared server item taken from
''' InitializeNLTestServerSharedSwitchData, then four text boxes for DNS host name, DNS domain name,
''' domain GUID and DSA GUID. Only the host name is required; the other three are optional. All four
''' text boxes use colour group 2 and ConcatenateTextValueToPrevText. The collection is a branch end
''' that extracts data from every item, not only the selected one.
''' </summary>
Module NLTestDS_DeregDNS

    Public Function InitializeNLTestDSDeregDNSData() As MyCommandItemCollection
        InitializeNLTestDSDeregDNSData.ExtractDataOfSelectedItemOnly = False
        InitializeNLTestDSDeregDNSData.IsEndOfBranch = True
        InitializeNLTestDSDeregDNSData.CurrentlySelectedItemIndex = -1
        Dim tmpMyCommandItem As MyCommandItem
        Dim i As Integer = -1
        ' This starts at a fixed 1 rather than globalNextSyntaxPosition_, so positions here run from 2
        ' to 6.
        Dim SyntaxPosition As Integer = 1
        i = i + 1
        SyntaxPosition = SyntaxPosition + 1
        ReDim Preserve InitializeNLTestDSDeregDNSData.Item(i)
        ' Whatever fields the shared builder sets are kept, except Index and SyntaxPosition, which
        ' are overwritten below to fit this list: index 0, position 2.
        InitializeNLTestDSDeregDNSData.Item(i) = InitializeNLTestServerSharedSwitchData()
        InitializeNLTestDSDeregDNSData.Item(i).Index = i
        InitializeNLTestDSDeregDNSData.Item(i).SyntaxPosition = SyntaxPosition

        ' From here on, items are built from InitializeMyCommandItem, unlike the first item, which
        ' comes from the shared builder.
        tmpMyCommandItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPosition = SyntaxPosition + 1
        tmpMyCommandItem.Index = i
        tmpMyCommandItem.DisplayName = "DNS Host Name"
        ' Each switch in this list ends with a colon and is paired with
        ' ConcatenateTextValueToPrevText, so the typed value is marked to join the text before it.
        tmpMyCommandItem.Switch = "/dsderegdns:"
        tmpMyCommandItem.IsRequired = True
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpMyCommandItem.AutoQuote = True
        tmpMyCommandItem.ConcatenateTextValueToPrevText = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeNLTestDSDeregDNSData.Item(i)
        InitializeNLTestDSDeregDNSData.Item(i) = tmpMyCommandItem

        tmpMyCommandItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPosition = SyntaxPosition + 1
        tmpMyCommandItem.Index = i
        tmpMyCommandItem.DisplayName = "DNS Domain Name"
        tmpMyCommandItem.Switch = "/dom:"
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' Like the host name, the domain name is auto-quoted; the two GUID items below are not.
        tmpMyCommandItem.AutoQuote = True
        tmpMyCommandItem.ConcatenateTextValueToPrevText = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeNLTestDSDeregDNSData.Item(i)
        InitializeNLTestDSDeregDNSData.Item(i) = tmpMyCommandItem


        tmpMyCommandItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPosition = SyntaxPosition + 1
        tmpMyCommandItem.Index = i
        tmpMyCommandItem.DisplayName = "Domain GUID"
        tmpMyCommandItem.Switch = "/domguid:"
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpMyCommandItem.ConcatenateTextValueToPrevText = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeNLTestDSDeregDNSData.Item(i)
        InitializeNLTestDSDeregDNSData.Item(i) = tmpMyCommandItem

        tmpMyCommandItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPosition = SyntaxPosition + 1
        tmpMyCommandItem.Index = i
        tmpMyCommandItem.DisplayName = "DSA GUID"
        tmpMyCommandItem.Switch = "/dsaguid:"
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpMyCommandItem.ConcatenateTextValueToPrevText = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeNLTestDSDeregDNSData.Item(i)
        InitializeNLTestDSDeregDNSData.Item(i) = tmpMyCommandItem

        ' Five items were stored at indices 0 to 4, so Count is 5.
        InitializeNLTestDSDeregDNSData.Count = i + 1

    End Function
End Module
