' Builds the nltest BDC-query collection from two shared entries: the target server at syntax
' position 2 and the domain name at position 3. The domain entry is given the operation switch
' '/bdc_query:', so the command itself needs no separate item. Items are appended with ReDim
' Preserve, and Count ends as 2.
Option Explicit On
Module NLTest_BDC_Qery
    Public Function InitializeNLTestBDC_QeryData() As MyCommandItemCollection
        InitializeNLTestBDC_QeryData.ExtractDataOfSelectedItemOnly = False
        InitializeNLTestBDC_QeryData.IsEndOfBranch = True
        InitializeNLTestBDC_QeryData.CurrentlySelectedItemIndex = -1 'clear
        '-----------------------------------------------------------------------------------------------------------------------------------------
        Dim jCounter As New MyCommandItem

        ' Both counters are incremented before each use, so the entries get indexes 0, 1 and
        ' positions 2, 3.
        Dim iCounter As Integer = -1
        Dim iSyntaxPosition = 1
        'shared switch nltest <> /bdc_query: 
        iCounter = iCounter + 1
        iSyntaxPosition = iSyntaxPosition + 1
        ReDim Preserve InitializeNLTestBDC_QeryData.Item(iCounter)
        '   shared swtch    nltest  <> /server: 
        InitializeNLTestBDC_QeryData.Item(iCounter) = _NLTest_server_Shared_Switch.InitializeNLTestServerSharedSwitchData
        InitializeNLTestBDC_QeryData.Item(iCounter).Index = iCounter
        InitializeNLTestBDC_QeryData.Item(iCounter).SyntaxPosition = iSyntaxPosition
        '-----------------------------------------------------------------------------------------------------------------------------------------
        iCounter = iCounter + 1
        iSyntaxPosition = iSyntaxPosition + 1
        ReDim Preserve InitializeNLTestBDC_QeryData.Item(iCounter)
        '   shared swtch    nltest <> <DomainName>
        InitializeNLTestBDC_QeryData.Item(iCounter) = _NLTest_Domain_Shared_Switch.InitializeNLTestDomainSharedSwitchData
        InitializeNLTestBDC_QeryData.Item(iCounter).Index = iCounter
        InitializeNLTestBDC_QeryData.Item(iCounter).SyntaxPosition = iSyntaxPosition
        ' Setting Switch here attaches the operation keyword to the domain value, so the domain is
        ' what follows '/bdc_query:'.
        InitializeNLTestBDC_QeryData.Item(iCounter).Switch = "/bdc_query:"

        '-----------------------------------------------------------------------------------------------------------------------------------------
        InitializeNLTestBDC_QeryData.Count = iCounter + 1
    End Function
End Module
