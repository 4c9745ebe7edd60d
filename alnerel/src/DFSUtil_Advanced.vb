' Five modules each build the command item collection for one advanced DFSUtil subcommand, and all
' follow the same pattern. indeX starts at -1 and is raised before each item, the item array is
' grown with ReDim Preserve to that index, and Count is set to indeX + 1 only after the last item,
' so on return Count matches the array length. Syntax positions start from
' globalNextSyntaxPosition_ and climb item by item, sometimes in steps of 2. Entries shared
' between subcommands come from the shared-switch modules as slots of MyCommandItem.SharedItems,
' and the caller then overwrites their Index and SyntaxPosition. Every module appends the help
' item last.
Option Strict On

Module DFSUtil_Advanced_CheckBlob

    Public Function InitializeDFSUtilAdvancedCheckBlobData() As MyCommandItemCollection
        Dim commandItems As New MyCommandItemCollection
        Dim item As New MyCommandItem

        commandItems.ExtractDataOfSelectedItemOnly = False
        commandItems.IsEndOfBranch = True
        commandItems.CurrentlySelectedItemIndex = -1

        ' Starting at -1 lets every item, the first included, use the same increment-then-store
        ' steps, so the first item lands at index 0.
        Dim indeX As Integer = -1
        ' Worked example: with globalNextSyntaxPosition_ = 5, /root: takes position 5 and help
        ' takes 7, and Count ends at 2.
        Dim currentsyntaxposition As Integer = globalNextSyntaxPosition_

        '/root: 
        indeX = indeX + 1

        ' ReDim Preserve grows the array to upper bound indeX and keeps the items already stored.
        ' A plain ReDim would drop them.
        ReDim Preserve commandItems.Item(indeX)
        commandItems.Item(indeX) = _DFSUtil_DFSName_Shared_Switch.InitializeDFSUtilDFSNameSharedSwitchData()
        ' The shared initializer set Index 0 and SyntaxPosition 2. These lines replace both values
        ' so the entry matches its slot here and this subcommand's ordering.
        commandItems.Item(indeX).Index = indeX
        commandItems.Item(indeX).SyntaxPosition = currentsyntaxposition

        '/? 
        Dim helpItem As New MyCommandItem
        indeX = indeX + 1
        ' The step of 2 leaves one syntax position unused between /root: and help.
        currentsyntaxposition = currentsyntaxposition + 2

        With helpItem
            .Index = indeX
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = currentsyntaxposition
        End With

        ReDim Preserve commandItems.Item(indeX)
        commandItems.Item(indeX) = helpItem

        ' Count is set only after the last ReDim, so it equals the array length when the
        ' collection is returned.
        commandItems.Count = indeX + 1

        Return commandItems
    End Function

End Module
Module DFSUtil_Advanced_Clean

    Public Function InitializeDFSUtilAdvancedCleanData() As MyCommandItemCollection
        Dim commandItems As New MyCommandItemCollection
        Dim item As New MyCommandItem

        commandItems.ExtractDataOfSelectedItemOnly = False
        commandItems.IsEndOfBranch = True
        commandItems.CurrentlySelectedItemIndex = -1

        Dim indeX As Integer = -1
        ' With a start of 5, the positions are server 6, share 7, verbose 8 and help 9, and Count
        ' ends at 4.
        Dim currentsyntaxposition As Integer = globalNextSyntaxPosition_

        '/server: 
        indeX = indeX + 1
        ' Unlike CheckBlob, the position is raised before the first item, so no entry here uses
        ' globalNextSyntaxPosition_ itself.
        currentsyntaxposition = currentsyntaxposition + 1

        ReDim Preserve commandItems.Item(indeX)
        ' Server and share come from shared slots 19 and 20. Both are required text boxes in their
        ' initializers.
        commandItems.Item(indeX) = _DFSUtil_server_Shared_Switch.InitializeDFSUtilServerSharedSwitchData()
        commandItems.Item(indeX).Index = indeX
        commandItems.Item(indeX).SyntaxPosition = currentsyntaxposition

        '/share: 
        indeX = indeX + 1
        currentsyntaxposition = currentsyntaxposition + 1

        ReDim Preserve commandItems.Item(indeX)
        commandItems.Item(indeX) = _DFSUtil_Share_Shared_Switch.InitializeDFSUtilShareSharedSwitchData
        commandItems.Item(indeX).Index = indeX
        commandItems.Item(indeX).SyntaxPosition = currentsyntaxposition

        '/verbose
        indeX = indeX + 1
        currentsyntaxposition = currentsyntaxposition + 1

        ' /verbose is a plain check box built locally rather than taken from a shared slot.
        With item
            .Index = indeX
            .DisplayName = "Verbose"
            .Switch = "/verbose"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = currentsyntaxposition
        End With

        ReDim Preserve commandItems.Item(indeX)
        commandItems.Item(indeX) = item

        '/? 
        Dim helpItem As New MyCommandItem
        indeX = indeX + 1
        currentsyntaxposition = currentsyntaxposition + 1

        With helpItem
            .Index = indeX
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = currentsyntaxposition
        End With

        ReDim Preserve commandItems.Item(indeX)
        commandItems.Item(indeX) = helpItem

        commandItems.Count = indeX + 1

        Return commandItems
    End Function


End Module
Module DFSUtil_Advanced_DisplayBlob

    Public Function InitializeDFSUtilAdvancedDisplayBlobData() As MyCommandItemCollection
        Dim commandItems As New MyCommandItemCollection
        Dim item As New MyCommandItem

        commandItems.ExtractDataOfSelectedItemOnly = False
        commandItems.IsEndOfBranch = True
        commandItems.CurrentlySelectedItemIndex = -1

        Dim indeX As Integer = -1
        Dim currentsyntaxposition As Integer = globalNextSyntaxPosition_

        ' The blob file is the only input. It is a required file-open text box whose switch is
        ' just ':', with both the switch and the value flagged to join the previous text.
        item = Functions.InitializeMyCommandItem
        indeX = indeX + 1
        ' With a start of 5, the blob file takes position 6 and help takes 7, and Count ends at 2.
        currentsyntaxposition = currentsyntaxposition + 1

        With item
            .Index = indeX
            .DisplayName = "Blob File"
            .Switch = ":"
            .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .ConcatenateSwitchToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = currentsyntaxposition

        End With

        ReDim Preserve commandItems.Item(indeX)
        commandItems.Item(indeX) = item

        '/? 
        Dim helpItem As New MyCommandItem
        indeX = indeX + 1
        currentsyntaxposition = currentsyntaxposition + 1

        With helpItem
            .Index = indeX
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = currentsyntaxposition
        End With

        ReDim Preserve commandItems.Item(indeX)
        commandItems.Item(indeX) = helpItem

        commandItems.Count = indeX + 1

        Return commandItems
    End Function


End Module
Module DFSUtil_Advanced_ExportBlob

    Public Function InitializeDFSUtilAdvancedExportBlobData() As MyCommandItemCollection
        Dim commandItems As New MyCommandItemCollection
        Dim item As New MyCommandItem

        commandItems.ExtractDataOfSelectedItemOnly = False
        commandItems.IsEndOfBranch = True
        commandItems.CurrentlySelectedItemIndex = -1

        Dim indeX As Integer = -1
        Dim currentsyntaxposition As Integer = globalNextSyntaxPosition_

        '/root: 
        indeX = indeX + 1

        ReDim Preserve commandItems.Item(indeX)
        ' As in CheckBlob, /root: keeps the starting position, with no increment before it.
        commandItems.Item(indeX) = _DFSUtil_DFSName_Shared_Switch.InitializeDFSUtilDFSNameSharedSwitchData()
        commandItems.Item(indeX).Index = indeX
        commandItems.Item(indeX).SyntaxPosition = currentsyntaxposition

        item = Functions.InitializeMyCommandItem
        indeX = indeX + 1
        ' With a start of 5, the positions are /root: 5, file 7 and help 8, and Count ends at 3.
        currentsyntaxposition = currentsyntaxposition + 2

        With item
            .Index = indeX
            .DisplayName = "File Name"
            .Switch = ":"
            ' Unlike the blob file in DisplayBlob, this file-save entry is not marked required.
            ' The shared /root: entry is the only required field in this collection.
            .BrowseDialogType = BrowseDialogTypeStruct.FileSave
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .ConcatenateSwitchToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = currentsyntaxposition
        End With

        ReDim Preserve commandItems.Item(indeX)
        commandItems.Item(indeX) = item

        '/? 
        Dim helpItem As New MyCommandItem
        indeX = indeX + 1
        currentsyntaxposition = currentsyntaxposition + 1

        With helpItem
            .Index = indeX
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = currentsyntaxposition
        End With

        ReDim Preserve commandItems.Item(indeX)
        commandItems.Item(indeX) = helpItem

        commandItems.Count = indeX + 1

        Return commandItems
    End Function


End Module
Module DFSUtil_Advanced_InSite

    Public Function InitializeDFSUtilAdvancedInSiteData() As MyCommandItemCollection
        Dim commandItems As New MyCommandItemCollection
        Dim item As New MyCommandItem

        commandItems.ExtractDataOfSelectedItemOnly = False
        commandItems.IsEndOfBranch = True
        commandItems.CurrentlySelectedItemIndex = -1

        Dim indeX As Integer = -1
        Dim currentsyntaxposition As Integer = globalNextSyntaxPosition_

        '/path:
        item = Functions.InitializeMyCommandItem
        indeX = indeX + 1

        With item
            .Index = indeX
            .DisplayName = "DFS Path"
            .Switch = "/path:"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = currentsyntaxposition
        End With

        ReDim Preserve commandItems.Item(indeX)
        commandItems.Item(indeX) = item

        item = Functions.InitializeMyCommandItem
        indeX = indeX + 1
        ' With a start of 5, the positions are path 5, INSITE_REFERRALS 7, verbose 8 and help 9,
        ' and Count ends at 4.
        currentsyntaxposition = currentsyntaxposition + 2

        With item
            .Index = indeX
            .DisplayName = "INSITE_REFERRALS"
            ' This entry has no Switch of its own. The chosen combo item supplies the whole switch
            ' (/display, /enable or /disable), and ForceTextValueColorToSwitchColor is set on it.
            .IsRequired = True
            .ForceTextValueColorToSwitchColor = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems.Count = 3
            ' Count must be set before this ReDim, because the upper bound is computed from it: 3
            ' - 1 = 2.
            ReDim .ComboBoxItems.Item(.ComboBoxItems.Count - 1)
            .ComboBoxItems.Item(0).DisplayName = "Display"
            .ComboBoxItems.Item(0).Switch = "/display"
            .ComboBoxItems.Item(1).DisplayName = "Enable"
            .ComboBoxItems.Item(1).Switch = "/enable"
            .ComboBoxItems.Item(2).DisplayName = "Disable"
            .ComboBoxItems.Item(2).Switch = "/disable"
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = currentsyntaxposition
        End With

        ReDim Preserve commandItems.Item(indeX)
        commandItems.Item(indeX) = item

        '/verbose
        item = Functions.InitializeMyCommandItem
        indeX = indeX + 1
        currentsyntaxposition = currentsyntaxposition + 1

        With item
            .Index = indeX
            .DisplayName = "Verbose"
            .Switch = "/verbose"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = currentsyntaxposition
        End With

        ReDim Preserve commandItems.Item(indeX)
        commandItems.Item(indeX) = item

        '/? 
        Dim helpItem As New MyCommandItem
        indeX = indeX + 1
        currentsyntaxposition = currentsyntaxposition + 1

        With helpItem
            .Index = indeX
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = currentsyntaxposition
        End With

        ReDim Preserve commandItems.Item(indeX)
        commandItems.Item(indeX) = helpItem

        commandItems.Count = indeX + 1

        Return commandItems
    End Function

End Module
Module DFSUtil_Advanced_RenameFtRoot

    Public Function InitializeDFSUtilAdvancedRenameFtRootData() As MyCommandItemCollection
        Dim commandItems As New MyCommandItemCollection
        Dim item As New MyCommandItem

        commandItems.ExtractDataOfSelectedItemOnly = False
        commandItems.IsEndOfBranch = True
        commandItems.CurrentlySelectedItemIndex = -1

        Dim indeX As Integer = -1
        Dim currentsyntaxposition As Integer = globalNextSyntaxPosition_

        '/root:
        indeX = indeX + 1

        ReDim Preserve commandItems.Item(indeX)
        ' The shared /root: slot is reused here, so this subcommand, CheckBlob and ExportBlob all
        ' start from the same item.
        commandItems.Item(indeX) = _DFSUtil_DFSName_Shared_Switch.InitializeDFSUtilDFSNameSharedSwitchData()
        commandItems.Item(indeX).Index = indeX
        commandItems.Item(indeX).SyntaxPosition = currentsyntaxposition

        '/olddomain:
        item = Functions.InitializeMyCommandItem
        indeX = indeX + 1
        ' With a start of 5, the positions are /root: 5, old domain 7, new domain 8, verbose 9 and
        ' help 10, and Count ends at 5.
        currentsyntaxposition = currentsyntaxposition + 2

        With item
            .Index = indeX
            .DisplayName = "Old Domain"
            .Switch = "/olddomain:"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            ' Both domain entries use the group 2 background, as the shared /root: entry does,
            ' while /verbose below uses group 1.
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = currentsyntaxposition
        End With

        ReDim Preserve commandItems.Item(indeX)
        commandItems.Item(indeX) = item

        '/newdomain:
        item = Functions.InitializeMyCommandItem
        indeX = indeX + 1
        currentsyntaxposition = currentsyntaxposition + 1

        With item
            .Index = indeX
            .DisplayName = "New Domain"
            .Switch = "/newdomain:"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = currentsyntaxposition
        End With

        ReDim Preserve commandItems.Item(indeX)
        commandItems.Item(indeX) = item

        '/verbose
        item = Functions.InitializeMyCommandItem
        indeX = indeX + 1
        currentsyntaxposition = currentsyntaxposition + 1

        With item
            .Index = indeX
            .DisplayName = "Verbose"
            .Switch = "/verbose"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = currentsyntaxposition
        End With

        ReDim Preserve commandItems.Item(indeX)
        commandItems.Item(indeX) = item

        '/? 
        Dim helpItem As New MyCommandItem
        indeX = indeX + 1
        currentsyntaxposition = currentsyntaxposition + 1

        With helpItem
            .Index = indeX
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = currentsyntaxposition
        End With

        ReDim Preserve commandItems.Item(indeX)
        commandItems.Item(indeX) = helpItem

        commandItems.Count = indeX + 1

        Return commandItems
    End Function

End Module
