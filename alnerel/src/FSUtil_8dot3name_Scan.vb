' Builds the option list for the scan branch of the 8dot3name command: a subdirectory checkbox, a
' log file box, a verbose checkbox, a required directory path and a Help entry. Each option is
' reset with InitializeMyCommandItem, filled in, then appended to the growing Item array. Syntax
' positions count up from globalNextSyntaxPosition_, which the parent 8dot3name builder raises by
' one before it calls this function and lowers again after all its children are built.
Option Strict On
Option Explicit On

Imports Microsoft.Win32

Module FSUtil_8dot3name_Scan
    Public Function InitializeFSUtil8dot3nameScanData() As MyCommandItemCollection

        ' The With block fills the function's implicit return variable in place, so whatever it
        ' holds at End Function is what the caller receives.
        With InitializeFSUtil8dot3nameScanData
            ' Set to False here, while the parent 8dot3name list sets it to True.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim tcVAR As New MyCommandItem
            Dim tiITEM As Integer = -1
            Dim tiSYNTAXITEM As Integer
            ' Positions run on from the global value. With it at 3, the four options get 4 to 7
            ' and Help gets 8.
            tiSYNTAXITEM = globalNextSyntaxPosition_

            ' Each option starts from a fresh item so that no field from the previous option
            ' carries over.
            tcVAR = InitializeMyCommandItem()
            tiITEM = tiITEM + 1
            tiSYNTAXITEM = tiSYNTAXITEM + 1

            With tcVAR
                .Index = tiITEM
                .DisplayName = "Scan subdirectories"
                .Switch = "/s"
                .InputControlType = InputControlTypeEnum.CheckBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = tiSYNTAXITEM
            End With
            ' ReDim Preserve grows the array to tiITEM + 1 slots and keeps the entries already
            ' stored.
            ReDim Preserve .Item(tiITEM)
            .Item(tiITEM) = tcVAR

            tcVAR = InitializeMyCommandItem()
            tiITEM = tiITEM + 1
            tiSYNTAXITEM = tiSYNTAXITEM + 1

            With tcVAR
                .Index = tiITEM
                .DisplayName = "Log file"
                .Switch = "/l"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                .AutoQuote = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = tiSYNTAXITEM
            End With
            ReDim Preserve .Item(tiITEM)
            .Item(tiITEM) = tcVAR

            tcVAR = InitializeMyCommandItem()
            tiITEM = tiITEM + 1
            tiSYNTAXITEM = tiSYNTAXITEM + 1

            With tcVAR
                .Index = tiITEM
                .DisplayName = "Verbose mode"
                .Switch = "/v"
                .InputControlType = InputControlTypeEnum.CheckBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = tiSYNTAXITEM
            End With
            ReDim Preserve .Item(tiITEM)
            .Item(tiITEM) = tcVAR

            tcVAR = InitializeMyCommandItem()
            tiITEM = tiITEM + 1
            tiSYNTAXITEM = tiSYNTAXITEM + 1

            With tcVAR
                .Index = tiITEM
                .DisplayName = "Directory path"
                ' The path has no switch text of its own and is the only entry here marked
                ' required.
                .Switch = ""
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .IsRequired = True
                .AutoQuote = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = tiSYNTAXITEM
            End With
            ReDim Preserve .Item(tiITEM)
            .Item(tiITEM) = tcVAR

            'HELP item
            Dim tcHELP As New MyCommandItem
            tiITEM = tiITEM + 1
            tiSYNTAXITEM = tiSYNTAXITEM + 1

            With tcHELP
                .Index = tiITEM
                .DisplayName = "Help"
                .Switch = ""
                .ExecuteOnDBLClick = True

                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = tiSYNTAXITEM
            End With
            ReDim Preserve .Item(tiITEM)
            .Item(tiITEM) = tcHELP
            ' tiITEM holds the last index, so Count is one more, five entries in this list.
            .Count = tiITEM + 1
        End With
    End Function
End Module
