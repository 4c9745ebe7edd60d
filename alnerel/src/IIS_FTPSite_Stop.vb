' Builds the leaf parameter list for the Stop verb with the same layout as the Start builder:
' shared server, user and password items in slots 0 to 2, a required site list at position 6, and
' help at 7. ReDim Item(4) gives five slots, matching Count = 5.
Imports System.Windows.Forms.Form

Module IIS_FTPSite_Stop
Public Function InitializeIISFTPSiteStopData() As MyCommandItemCollection
    Dim collection As New MyCommandItemCollection
    collection.Count = 5
    ReDim collection.Item(4)
    collection.ExtractDataOfSelectedItemOnly = False
    collection.IsEndOfBranch = True

    ' -1 leaves no item selected, since 0 is a valid slot.
    collection.CurrentlySelectedItemIndex = -1

    collection.Item(0) = InitializeIISServerSharedSwitchData
    collection.Item(1) = InitializeIISUserSharedSwitchData
    collection.Item(2) = InitializeIISPasswordSharedSwitchData

    With collection.Item(3)
        .Index = 3
        .DisplayName = "FTP Site(s)"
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
