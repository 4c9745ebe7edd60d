' Builds the leaf parameter list for deleting web sites, laid out like the FTP start and stop
' builders: shared server, user and password items, a required site list at position 6, and help
' at 7.
Imports System.Windows.Forms.Form

Module IIS_WebSite_Delete
Public Function InitializeIISWebSiteDeleteData() As MyCommandItemCollection
    Dim collection As New MyCommandItemCollection
    collection.Count = 5
    ' ReDim with upper bound 4 gives slots 0 to 4, matching Count = 5.
    ReDim collection.Item(4)
    collection.ExtractDataOfSelectedItemOnly = False
    collection.IsEndOfBranch = True
    collection.CurrentlySelectedItemIndex = -1

    collection.Item(0) = InitializeIISServerSharedSwitchData
    collection.Item(1) = InitializeIISUserSharedSwitchData
    collection.Item(2) = InitializeIISPasswordSharedSwitchData

    With collection.Item(3)
        .Index = 3
        .DisplayName = "Web Site(s)"
        .InputControlType = InputControlTypeEnum.TextBox
        .IsRequired = True
        .SyntaxPosition = 6
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    End With

    With collection.Item(4)
        .Index = 4
        .DisplayName = "Help"
        .Switch = "/?"
        .ExecuteOnDBLClick = True
        .SyntaxPosition = 7
        .PermanentBgColor = globalHelpItemBackgroundColoR_
        .IsHelpItem = True
    End With

    Return collection
End Function

End Module
