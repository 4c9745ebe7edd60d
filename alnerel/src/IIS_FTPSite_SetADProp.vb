' Builds the leaf parameter list for the Set AD Prop verb. The shared server, user and password
' items fill slots 0 to 2. They are followed by a required user ID, a required two-choice combo
' box, a required property value and a help item.
Imports System.Windows.Forms.Form

Module IIS_FTPSite_SetADProp
Public Function InitializeIISFTPSiteSetADPropData() As MyCommandItemCollection
    Dim collection As New MyCommandItemCollection
    collection.Count = 7
    ' Count is set before the array is sized; ReDim Item(6) yields slots 0 to 6, which matches
    ' Count = 7.
    ReDim collection.Item(6)
    collection.ExtractDataOfSelectedItemOnly = False
    collection.IsEndOfBranch = True

    collection.CurrentlySelectedItemIndex = -1

    collection.Item(0) = InitializeIISServerSharedSwitchData
    collection.Item(1) = InitializeIISUserSharedSwitchData
    collection.Item(2) = InitializeIISPasswordSharedSwitchData

    With collection.Item(3)
        .Index = 3
        .DisplayName = "User ID"
        .InputControlType = InputControlTypeEnum.TextBox
        .IsRequired = True
        ' Positions run from 6 upward after the shared items, one per parameter, with help last at
        ' 9.
        .SyntaxPosition = 6
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    End With

    With collection.Item(4)
        .Index = 4
        .DisplayName = "FTP Dir/FTP Root"
        ' ReDim with upper bound 1 gives the two choices, matching ComboBoxItems.Count = 2 set
        ' below.
        ReDim .ComboBoxItems.Item(1)
        .ComboBoxItems.Item(0).DisplayName = "FTPDirectory"
        .ComboBoxItems.Item(0).Switch = "ftpdir"
        .ComboBoxItems.Item(1).DisplayName = "FTPRoot"
        .ComboBoxItems.Item(1).Switch = "ftproot"
        .ComboBoxItems.Count = 2
        .InputControlType = InputControlTypeEnum.ComboBox
        .IsRequired = True
        .AutoQuote = True
        .SyntaxPosition = 7
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    End With

    With collection.Item(5)
        .Index = 5
        .DisplayName = "Property Value"
        .BrowseDialogType = BrowseDialogTypeStruct.Folder
        .InputControlType = InputControlTypeEnum.TextBox
        .AutoQuote = True
        .IsRequired = True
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
