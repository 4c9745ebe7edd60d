' Returns the argument form for moving the database: one required target folder, entered as text
' or chosen in a folder browser, with AutoQuote set.
Option Strict On
Option Explicit On 
Imports Microsoft.Win32 '.Registry, RegistryKey
Imports System.Security.Permissions
Module NTDSUtility_FileMgmt_MoveDBTo
Friend Function InitializeNTDSUtilityFileMgmtMoveDBToData() As alnerel.MyCommandItemCollection

    Dim Item As alnerel.MyCommandItemCollection

    With Item

        .Count = 1
        ' Count = 1 pairs with ReDim .Item(0), because the ReDim figure is the highest index and
        ' not the length.
        ReDim .Item(0)
        .ExtractDataOfSelectedItemOnly = False
        .IsEndOfBranch = True
        .CurrentlySelectedItemIndex = -1

        Dim NewArgument As alnerel.MyCommandItem

        With NewArgument

            .Index = 0
            .DisplayName = "Target Directory"
            .BrowseDialogType = Declarations.BrowseDialogTypeStruct.Folder
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True

            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            ' The lone argument sits at SyntaxPosition 3, while the menu entries in the document
            ' use 1.
            .SyntaxPosition = 3

        End With

        .Item(0) = NewArgument

    End With

    InitializeNTDSUtilityFileMgmtMoveDBToData = Item

End Function
End Module
