' Builds the nltest DC-name collection in the same way as the DC-list one, from a server entry at
' position 2 and a domain entry at position 3. The domain entry's Switch is set to '/dcname:', so
' the operation and its domain argument form one parameter. Count ends as 2, and the collection is
' flagged as a leaf with no selection.
Option Explicit On
Module NLTest_DCName
    Public Function InitializeNLTestDCNameData() As MyCommandItemCollection
        InitializeNLTestDCNameData.ExtractDataOfSelectedItemOnly = False
        InitializeNLTestDCNameData.IsEndOfBranch = True
        InitializeNLTestDCNameData.CurrentlySelectedItemIndex = -1 'clear
        '-----------------------------------------------------------------------------------------------------------------------------------------
        Dim jCounter As New MyCommandItem

        ' The counters start below their first values, so the server entry gets index 0 and
        ' position 2, and the domain entry gets index 1 and position 3.
        Dim iCounter As Integer = -1
        Dim iSyntaxPosition = 1
        'shared switch nltest <> /server: 
        iCounter = iCounter + 1
        iSyntaxPosition = iSyntaxPosition + 1
        ReDim Preserve InitializeNLTestDCNameData.Item(iCounter)
        '   shared swtch    nltest  <> /server: 
        InitializeNLTestDCNameData.Item(iCounter) = _NLTest_server_Shared_Switch.InitializeNLTestServerSharedSwitchData
        InitializeNLTestDCNameData.Item(iCounter).Index = iCounter
        InitializeNLTestDCNameData.Item(iCounter).SyntaxPosition = iSyntaxPosition
        '-----------------------------------------------------------------------------------------------------------------------------------------
        iCounter = iCounter + 1
        iSyntaxPosition = iSyntaxPosition + 1
        ReDim Preserve InitializeNLTestDCNameData.Item(iCounter)
        '   shared swtch    nltest <> <DomainName>
        InitializeNLTestDCNameData.Item(iCounter) = _NLTest_Domain_Shared_Switch.InitializeNLTestDomainSharedSwitchData
        InitializeNLTestDCNameData.Item(iCounter).Index = iCounter
        InitializeNLTestDCNameData.Item(iCounter).SyntaxPosition = iSyntaxPosition
        ' This is the only line that differs from the DC-list builder, apart from names.
        InitializeNLTestDCNameData.Item(iCounter).Switch = "/dcname:"
        '-----------------------------------------------------------------------------------------------------------------------------------------
        InitializeNLTestDCNameData.Count = iCounter + 1
    End Function
End Module
