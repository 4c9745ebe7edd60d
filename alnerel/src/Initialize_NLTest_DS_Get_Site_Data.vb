' Builds the nltest site-lookup collection, which holds a single entry: the shared target server
' at syntax position 2. It follows the same append pattern as the other nltest builders, so Count
' ends as 1 and the collection is flagged as a leaf with no selection.
Option Explicit On
Module Initialize_NLTest_DS_Get_Site_Data
    Public Function InitializeNLTestDSGetSiteData() As MyCommandItemCollection
        InitializeNLTestDSGetSiteData.ExtractDataOfSelectedItemOnly = False
        InitializeNLTestDSGetSiteData.IsEndOfBranch = True
        InitializeNLTestDSGetSiteData.CurrentlySelectedItemIndex = -1 'clear
        '-----------------------------------------------------------------------------------------------------------------------------------------
        Dim jCounter As New MyCommandItem
        ' iCounter starts at -1 so the first increment gives index 0. iSyntaxPosition starts at 1
        ' so the server entry gets position 2.
        Dim iCounter As Integer = -1
        Dim iSyntaxPosition = 1
        iCounter = iCounter + 1
        iSyntaxPosition = iSyntaxPosition + 1
        ReDim Preserve InitializeNLTestDSGetSiteData.Item(iCounter)
        '   shared swtch    nltest  <> /dsgetsite 
        InitializeNLTestDSGetSiteData.Item(iCounter) = _NLTest_server_Shared_Switch.InitializeNLTestServerSharedSwitchData
        InitializeNLTestDSGetSiteData.Item(iCounter).Index = iCounter
        InitializeNLTestDSGetSiteData.Item(iCounter).SyntaxPosition = iSyntaxPosition
        '-----------------------------------------------------------------------------------------------------------------------------------------
        InitializeNLTestDSGetSiteData.Count = iCounter + 1
    End Function
End Module
