' Builds the option list for the strip branch of the 8dot3name command: checkboxes for test mode,
' subdirectories, ignoring registry conflicts and verbose output, a log file box, a required
' directory path and a Help entry. Every option follows the same reset, fill and append cycle, and
' each takes the next syntax position after globalNextSyntaxPosition_, so the order of the blocks
' below is also the order of their positions.
Option Strict On
Option Explicit On

Imports Microsoft.Win32

Module FSUtil_8dot3name_Strip
    Public Function InitializeFSUtil8dot3nameStripData() As MyCommandItemCollection

        ' The function name serves as the result variable, so these settings and the items added
        ' below are what the caller gets back.
        With InitializeFSUtil8dot3nameStripData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim tcVAR As New MyCommandItem
            Dim tiITEM As Integer = -1
            Dim tiSYNTAXITEM As Integer
            ' With the global value at 3, the six options take positions 4 to 9 and Help takes 10.
            tiSYNTAXITEM = globalNextSyntaxPosition_

            ' Reinitialising before each option keeps fields such as BrowseDialogType or
            ' IsRequired from leaking into the next option.
            tcVAR = InitializeMyCommandItem()
            tiITEM = tiITEM + 1
            tiSYNTAXITEM = tiSYNTAXITEM + 1

            With tcVAR
                .Index = tiITEM
                .DisplayName = "Test mode"
                .Switch = "/t"
                .InputControlType = InputControlTypeEnum.CheckBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = tiSYNTAXITEM
            End With
            ' ReDim Preserve adds one slot for the new option and keeps the earlier options
            ' intact.
            ReDim Preserve .Item(tiITEM)
            .Item(tiITEM) = tcVAR


            tcVAR = InitializeMyCommandItem()
            tiITEM = tiITEM + 1
            tiSYNTAXITEM = tiSYNTAXITEM + 1

            With tcVAR
                .Index = tiITEM
                .DisplayName = "Apply to subdirectories"
                .Switch = "/s"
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
                .DisplayName = "Ignore registry conflicts."
                .Switch = "/f"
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
                .DisplayName = "Log file"
                .Switch = "/l"
                .InputControlType = InputControlTypeEnum.TextBox
                ' FileSave opens a save dialog, so a log file that does not exist yet can still be
                ' picked.
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                ' AutoQuote is set on the log file and directory path, the two options whose
                ' values are paths.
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
                ' Unlike the five options before it, the directory has an empty switch and is
                ' marked required.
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

                ' The Help entry gets its own background colour and IsHelpItem, which set it apart
                ' from the option group.
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = tiSYNTAXITEM
            End With
            ReDim Preserve .Item(tiITEM)
            .Item(tiITEM) = tcHELP
            ' The last index is 6, so Count becomes 7.
            .Count = tiITEM + 1

        End With

    End Function
End Module
