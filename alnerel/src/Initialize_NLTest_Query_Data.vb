' Builds the nltest query collection, which holds only the shared target-server entry. That entry
' gets index 0 and syntax position 2, and Count ends as 1. The collection is marked as a branch
' end with nothing selected.
Option Explicit On
Module Initialize_NLTest_Query_Data
    Public Function InitializeNLTestQueryData() As MyCommandItemCollection
        InitializeNLTestQueryData.ExtractDataOfSelectedItemOnly = False
        InitializeNLTestQueryData.IsEndOfBranch = True
        InitializeNLTestQueryData.CurrentlySelectedItemIndex = -1 'clear
        '-----------------------------------------------------------------------------------------------------------------------------------------
        Dim jCounter As New MyCommandItem
        ' iCounter starts one below the first index and iSyntaxPosition one below the first
        ' position, so each is incremented before use.
        Dim iCounter As Integer = -1
        Dim iSyntaxPosition = 1
        iCounter = iCounter + 1
        iSyntaxPosition = iSyntaxPosition + 1
        ReDim Preserve InitializeNLTestQueryData.Item(iCounter)
        '   shared swtch    nltest  <> /query
        InitializeNLTestQueryData.Item(iCounter) = _NLTest_server_Shared_Switch.InitializeNLTestServerSharedSwitchData
        InitializeNLTestQueryData.Item(iCounter).Index = iCounter
        InitializeNLTestQueryData.Item(iCounter).SyntaxPosition = iSyntaxPosition
        '-----------------------------------------------------------------------------------------------------------------------------------------
        InitializeNLTestQueryData.Count = iCounter + 1
    End Function
End Module
