' Builds the leaf parameter list for creating a web site: shared server, user and password items
' fill slots 0 to 2. They are followed by a required root directory with a folder browser and a
' required name, both auto-quoted, at positions 6 and 7. Host name, port and IP address are
' optional text inputs introduced by their own switches at positions 8 to 10, then a dontstart
' check box at 11 and help at 12.
Imports System.Windows.Forms.Form
Imports System.IO

Module IIS_WebSite_Create
Public Function InitializeIISWebSiteCreateData() As MyCommandItemCollection
    Dim collection As New MyCommandItemCollection
    collection.Count = 10
    ' ReDim with upper bound 9 gives slots 0 to 9, matching Count = 10.
    ReDim collection.Item(9)
    collection.ExtractDataOfSelectedItemOnly = False
    collection.IsEndOfBranch = True
    collection.CurrentlySelectedItemIndex = -1

    collection.Item(0) = InitializeIISServerSharedSwitchData
    collection.Item(1) = InitializeIISUserSharedSwitchData
    collection.Item(2) = InitializeIISPasswordSharedSwitchData

    With collection.Item(3)
        .Index = 3
        .DisplayName = "Root Directory"
        .BrowseDialogType = BrowseDialogTypeStruct.Folder
        .InputControlType = InputControlTypeEnum.TextBox
        .AutoQuote = True
        .IsRequired = True
        .SyntaxPosition = 6
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    End With

    With collection.Item(4)
        .Index = 4
        .DisplayName = "Name"
        .InputControlType = InputControlTypeEnum.TextBox
        .IsRequired = True
        .AutoQuote = True
        .SyntaxPosition = 7
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    End With

    With collection.Item(5)
        .Index = 5
        .DisplayName = "Host Name"
        ' Unlike the two required inputs above, these optional ones carry a switch (/d, /b and
        ' /i), which the positional items at slots 3 and 4 lack.
        .Switch = "/d"
        .InputControlType = InputControlTypeEnum.TextBox
        .SyntaxPosition = 8
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    End With

    With collection.Item(6)
        .Index = 6
        .DisplayName = "Port"
        .Switch = "/b"
        .InputControlType = InputControlTypeEnum.TextBox
        .SyntaxPosition = 9
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    End With

    With collection.Item(7)
        .Index = 7
        .DisplayName = "IP Address"
        .Switch = "/i"
        .InputControlType = InputControlTypeEnum.TextBox
        .SyntaxPosition = 10
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    End With

    With collection.Item(8)
        .Index = 8
        .DisplayName = "Dont Sart"
        .Switch = "/dontstart"
        ' The only check box in this list, holding a switch and no text input.
        .InputControlType = InputControlTypeEnum.CheckBox
        .SyntaxPosition = 11
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    End With

    With collection.Item(9)
        .Index = 9
        .DisplayName = "Help"
        .Switch = "/?"
        .ExecuteOnDBLClick = True
        .SyntaxPosition = 12
        .PermanentBgColor = globalHelpItemBackgroundColoR_
        .IsHelpItem = True
    End With

    Return collection
End Function

End Module
