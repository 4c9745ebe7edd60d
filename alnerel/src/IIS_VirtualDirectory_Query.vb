' Builds the leaf parameter list for querying virtual directories: shared server, user and
' password items, a required web site at position 6, an optional parent path at 7, and help at 8.
' There is no directory name input.
Imports System.Windows.Forms.Form
Imports System.IO

Module IIS_VirtualDirectory_Query
Public Function InitializeIISVirtualDirectoryQueryData() As MyCommandItemCollection
    Dim collection As New MyCommandItemCollection
    collection.Count = 6
    ' ReDim with upper bound 5 gives slots 0 to 5, matching Count = 6.
    ReDim collection.Item(5)
    collection.ExtractDataOfSelectedItemOnly = False
    collection.IsEndOfBranch = True

    collection.CurrentlySelectedItemIndex = -1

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
        ' Optional and flagged to concatenate to the previous text, the parent path has no
        ' AutoQuote, unlike the web site item above it.
        .ConcatenateTextValueToPrevText = True
        .SyntaxPosition = 7
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    End With

    With collection.Item(5)
        .Index = 5
        .DisplayName = "Help"
        .Switch = "/?"
        .ExecuteOnDBLClick = True
        .SyntaxPosition = 8
        .PermanentBgColor = globalHelpItemBackgroundColoR_
        .IsHelpItem = True
    End With

    Return collection
End Function

End Module
