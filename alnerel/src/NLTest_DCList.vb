' Builds the nltest DC-list collection from the shared target-server entry and the shared
' domain-name entry, at syntax positions 2 and 3. The domain entry carries the operation switch
' '/dclist:', so the collection needs only these two items. Each item is appended with ReDim
' Preserve, and Count ends as 2.
Option Explicit On
Module NLTest_DCList
    Public Function InitializeNLTestDCListData() As MyCommandItemCollection
        InitializeNLTestDCListData.ExtractDataOfSelectedItemOnly = False
        InitializeNLTestDCListData.IsEndOfBranch = True
        InitializeNLTestDCListData.CurrentlySelectedItemIndex = -1 'clear
        '-----------------------------------------------------------------------------------------------------------------------------------------
        Dim jCounter As New MyCommandItem

        ' iCounter and iSyntaxPosition start one below their first values because each block
        ' increments them before filling a slot.
        Dim iCounter As Integer = -1
        Dim iSyntaxPosition = 1
        'shared switch nltest <> /server: 
        iCounter = iCounter + 1
        iSyntaxPosition = iSyntaxPosition + 1
        ReDim Preserve InitializeNLTestDCListData.Item(iCounter)
        '   shared swtch    nltest  <> /server: 
        InitializeNLTestDCListData.Item(iCounter) = _NLTest_server_Shared_Switch.InitializeNLTestServerSharedSwitchData
        InitializeNLTestDCListData.Item(iCounter).Index = iCounter
        InitializeNLTestDCListData.Item(iCounter).SyntaxPosition = iSyntaxPosition
        '-----------------------------------------------------------------------------------------------------------------------------------------
        iCounter = iCounter + 1
        iSyntaxPosition = iSyntaxPosition + 1
        ReDim Preserve InitializeNLTestDCListData.Item(iCounter)
        '   shared swtch    nltest <> <DomainName>
        InitializeNLTestDCListData.Item(iCounter) = _NLTest_Domain_Shared_Switch.InitializeNLTestDomainSharedSwitchData
        InitializeNLTestDCListData.Item(iCounter).Index = iCounter
        InitializeNLTestDCListData.Item(iCounter).SyntaxPosition = iSyntaxPosition
        ' The operation keyword rides on the domain entry, so the domain name supplied by the user
        ' follows '/dclist:'.
        InitializeNLTestDCListData.Item(iCounter).Switch = "/dclist:"
        '-----------------------------------------------------------------------------------------------------------------------------------------
        InitializeNLTestDCListData.Count = iCounter + 1
    End Function
End Module
