' Builds the leaf parameter list for deleting a virtual directory, with the same first five slots
' as the create builder: shared server, user and password items, then web site and optional parent
' path. The directory name at position 8 differs from create: it is required but flagged to
' concatenate to the previous text instead of being auto-quoted. There is no physical path, so
' help moves to position 9.
Imports System.Windows.Forms.Form
Imports System.IO

Module IIS_VirtualDirectory_Delete
Public Function InitializeIISVirtualDirectoryDeleteData() As MyCommandItemCollection
    Dim collection As New MyCommandItemCollection
    collection.Count = 7
    ' ReDim with upper bound 6 gives slots 0 to 6, matching Count = 7.
    ReDim collection.Item(6)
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
        ' Not marked required, so this is the one input here that may be left empty.
        .ConcatenateTextValueToPrevText = True
        .SyntaxPosition = 7
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    End With

    With collection.Item(5)
        .Index = 5
        .DisplayName = "Virtual Directory Name"
        .InputControlType = InputControlTypeEnum.TextBox
        .IsRequired = True
        .ConcatenateTextValueToPrevText = True
        .SyntaxPosition = 8
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    End With

    With collection.Item(6)
        .Index = 6
        .DisplayName = "Help"
        .Switch = "/?"
        .ExecuteOnDBLClick = True
        .SyntaxPosition = 9
        .PermanentBgColor = globalHelpItemBackgroundColoR_
        .IsHelpItem = True
    End With

    Return collection
End Function

End Module
