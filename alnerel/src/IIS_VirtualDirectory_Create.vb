' Builds the leaf parameter list for creating a virtual directory: shared server, user and
' password items in slots 0 to 2, then web site, parent path, directory name and physical path
' inputs at positions 6 to 9, and help at 10. Three of the four inputs are required. The parent
' path is optional and is the only one flagged to concatenate to the previous text rather than
' being auto-quoted.
Imports System.Windows.Forms.Form
Imports System.IO

Module IIS_VirtualDirectory_Create
Public Function InitializeIISVirtualDirectoryCreateData() As MyCommandItemCollection
    Dim collection As New MyCommandItemCollection
    collection.Count = 8
    ' ReDim with upper bound 7 gives slots 0 to 7, matching Count = 8.
    ReDim collection.Item(7)
    collection.ExtractDataOfSelectedItemOnly = False
    collection.IsEndOfBranch = True

    collection.CurrentlySelectedItemIndex = -1

    ' Slots 0 to 2 are filled whole by the shared builders, so only slots 3 to 7 are configured in
    ' this file.
    collection.Item(0) = InitializeIISServerSharedSwitchData
    collection.Item(1) = InitializeIISUserSharedSwitchData
    collection.Item(2) = InitializeIISPasswordSharedSwitchData

    With collection.Item(3)
        .Index = 3
        .DisplayName = "Web Site"
        .InputControlType = InputControlTypeEnum.TextBox
        .AutoQuote = True
        .IsRequired = True
        .SyntaxPosition = 6
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    End With

    With collection.Item(4)
        .Index = 4
        .DisplayName = "Parent Virtual Path"
        .InputControlType = InputControlTypeEnum.TextBox
        .ConcatenateTextValueToPrevText = True
        .SyntaxPosition = 7
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    End With

    With collection.Item(5)
        .Index = 5
        .DisplayName = "Virtual Directory Name"
        .InputControlType = InputControlTypeEnum.TextBox
        .IsRequired = True
        .AutoQuote = True
        .SyntaxPosition = 8
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    End With

    With collection.Item(6)
        .Index = 6
        .DisplayName = "Virutual Dir Physical Path"
        ' The only input here that offers a folder browse dialog.
        .BrowseDialogType = BrowseDialogTypeStruct.Folder
        .InputControlType = InputControlTypeEnum.TextBox
        .IsRequired = True
        .AutoQuote = True
        .SyntaxPosition = 9
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    End With

    With collection.Item(7)
        .Index = 7
        .DisplayName = "Help"
        .Switch = "/?"
        .ExecuteOnDBLClick = True
        .SyntaxPosition = 10
        .PermanentBgColor = globalHelpItemBackgroundColoR_
        .IsHelpItem = True
    End With

    Return collection
End Function

End Module
