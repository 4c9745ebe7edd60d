Option Explicit On
Module NLTest_CDigest
    ''' <summary>
    ''' Leaf collection of three items at positions 2, 3 and 4: server, message, then domain. Count
    ''' ends at 3.
    ''' </summary>
    Public Function InitializeNLTestCDigestData() As MyCommandItemCollection
        ' Settings are written straight onto the function's implicit return variable, so every
        ' field set here and every item stored below is what the caller receives.
        InitializeNLTestCDigestData.ExtractDataOfSelectedItemOnly = False
        InitializeNLTestCDigestData.IsEndOfBranch = True
        ' -1 lies outside the 0-based item slots filled below, so the collection starts with no
        ' item selected.
        InitializeNLTestCDigestData.CurrentlySelectedItemIndex = -1 'clear
        '-----------------------------------------------------------------------------------------------------------------------------------------
        Dim jCounter As New MyCommandItem

        ' Starts at -1 so the first increment gives slot 0; after the three items it is 2, and
        ' Count becomes iCounter + 1 = 3.
        Dim iCounter As Integer = -1
        ' Starts at 1 and gains 1 before each item, so the items land at positions 2, 3 and 4 with
        ' no gaps.
        Dim iSyntaxPosition = 1
        'shared switch nltest <> /server: 
        iCounter = iCounter + 1
        iSyntaxPosition = iSyntaxPosition + 1
        ' Grows the array to iCounter + 1 slots while keeping earlier items; it must come before
        ' the assignment, or slot 0 would be out of range.
        ReDim Preserve InitializeNLTestCDigestData.Item(iCounter)
        '   shared swtch    nltest  <> /server: 
        InitializeNLTestCDigestData.Item(iCounter) = _NLTest_server_Shared_Switch.InitializeNLTestServerSharedSwitchData
        ' Index and SyntaxPosition are overwritten on the shared item so that they match this
        ' collection's slot and order.
        InitializeNLTestCDigestData.Item(iCounter).Index = iCounter
        InitializeNLTestCDigestData.Item(iCounter).SyntaxPosition = iSyntaxPosition
        '-----------------------------------------------------------------------------------------------------------------------------------------
        ' <Message>
        jCounter = InitializeMyCommandItem()
        ' Message is required and sits at position 3, between the server switch and the domain.
        iCounter = iCounter + 1
        iSyntaxPosition = iSyntaxPosition + 1
        ' Index must equal the array slot it is stored in, here 1.
        jCounter.Index = iCounter
        jCounter.DisplayName = "Message"
        jCounter.Switch = "/cdigest:"
        jCounter.IsRequired = True
        jCounter.InputControlType = Declarations.InputControlTypeEnum.TextBox
        jCounter.AutoQuote = True
        jCounter.ConcatenateTextValueToPrevText = True
        jCounter.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        jCounter.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeNLTestCDigestData.Item(iCounter)
        InitializeNLTestCDigestData.Item(iCounter) = jCounter
        '-----------------------------------------------------------------------------------------------------------------------------------------
        iCounter = iCounter + 1
        iSyntaxPosition = iSyntaxPosition + 1
        ReDim Preserve InitializeNLTestCDigestData.Item(iCounter)
        '   shared swtch    nltest <> <DomainName>
        InitializeNLTestCDigestData.Item(iCounter) = _NLTest_Domain_Shared_Switch.InitializeNLTestDomainSharedSwitchData
        InitializeNLTestCDigestData.Item(iCounter).Index = iCounter
        ' Replaces the switch on the stored domain item with "/domain:" for this command after the
        ' shared builder has filled it.
        InitializeNLTestCDigestData.Item(iCounter).Switch = "/domain:"
        InitializeNLTestCDigestData.Item(iCounter).SyntaxPosition = iSyntaxPosition

        '-----------------------------------------------------------------------------------------------------------------------------------------
        InitializeNLTestCDigestData.Count = iCounter + 1
    End Function
End Module
