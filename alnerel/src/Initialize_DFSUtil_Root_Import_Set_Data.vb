''' <summary>
''' Builds the option list for the set choice under import. It holds a required source that is
''' either a share path or an XML file from an open dialog, a required destination share, nobackup
''' and verbose checkboxes, and help. It differs from the merge list only in what the first entry
''' accepts. Items are appended one at a time with ReDim Preserve, each taking the next index and a
''' position from a local copy of globalNextSyntaxPosition_. The list is marked as a branch end with
''' nothing selected.
''' </summary>
Module Initialize_DFSUtil_Root_Import_Set_Data

    ''' <summary>
    ''' InitializeDFSUtilRootImportData calls this first among its children, after raising the
    ''' global. This builder reads the global but leaves it unchanged.
    ''' </summary>
    Function InitializeDFSUtilRootImportSetData() As MyCommandItemCollection


        InitializeDFSUtilRootImportSetData.ExtractDataOfSelectedItemOnly = False

        InitializeDFSUtilRootImportSetData.IsEndOfBranch = True
        InitializeDFSUtilRootImportSetData.CurrentlySelectedItemIndex = -1

        Dim k As MyCommandItem
        k = New MyCommandItem

        Dim SubCommandsIndex As Integer = -1
        ' With globalNextSyntaxPosition_ at 2, the five items get positions 3 to 7 in the order built
        ' here.
        Dim SubCommandsSyntaxPosition As Integer = globalNextSyntaxPosition_


        k = InitializeMyCommandItem()

        SubCommandsIndex += 1
        SubCommandsSyntaxPosition += 1
        k.Index = SubCommandsIndex

        ' The source can be a typed share path or a file chosen in the open dialog. The dialog
        ' covers only the file case and is filtered to *.xml.
        k.DisplayName = "\\Source Server\Share or XML Configuration File"
        k.InputControlType = InputControlTypeEnum.TextBox
        k.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        k.IsRequired = True
        k.AutoQuote = True
        k.FileFilterString = "XML files(*.xml)|*.xml"
        k.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        k.SyntaxPosition = SubCommandsSyntaxPosition
        ReDim Preserve InitializeDFSUtilRootImportSetData.Item(SubCommandsIndex)
        InitializeDFSUtilRootImportSetData.Item(SubCommandsIndex) = k


        k = InitializeMyCommandItem()
        SubCommandsIndex = SubCommandsIndex + 1
        SubCommandsSyntaxPosition += 1
        k.Index = SubCommandsIndex
        ' No BrowseDialogType is set, so the destination relies on the text box and the defaults
        ' from InitializeMyCommandItem.
        k.DisplayName = "\\Destination Server\Share"
        k.InputControlType = InputControlTypeEnum.TextBox
        k.IsRequired = True
        k.AutoQuote = True
        k.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        k.SyntaxPosition = SubCommandsSyntaxPosition
        ReDim Preserve InitializeDFSUtilRootImportSetData.Item(SubCommandsIndex)
        InitializeDFSUtilRootImportSetData.Item(SubCommandsIndex) = k


        k = InitializeMyCommandItem()
        SubCommandsIndex = SubCommandsIndex + 1
        SubCommandsSyntaxPosition += 1
        k.Index = SubCommandsIndex
        k.DisplayName = "Do not create backup file"
        ' This checkbox carries switch text, while the two text boxes above carry none, so the
        ' switches appear only on these option items and help.
        k.Switch = "nobackup"
        k.InputControlType = InputControlTypeEnum.CheckBox
        k.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        k.SyntaxPosition = SubCommandsSyntaxPosition
        ReDim Preserve InitializeDFSUtilRootImportSetData.Item(SubCommandsIndex)
        InitializeDFSUtilRootImportSetData.Item(SubCommandsIndex) = k


        k = InitializeMyCommandItem()
        SubCommandsIndex = SubCommandsIndex + 1
        SubCommandsSyntaxPosition += 1
        k.Index = SubCommandsIndex
        k.DisplayName = "Verbose"
        k.Switch = "verbose"
        k.InputControlType = InputControlTypeEnum.CheckBox
        k.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        k.SyntaxPosition = SubCommandsSyntaxPosition
        ReDim Preserve InitializeDFSUtilRootImportSetData.Item(SubCommandsIndex)
        InitializeDFSUtilRootImportSetData.Item(SubCommandsIndex) = k


        Dim h As MyCommandItem
        ' Help is built with New instead of InitializeMyCommandItem, and each of its fields is set
        ' explicitly below.
        h = New MyCommandItem

        SubCommandsIndex = SubCommandsIndex + 1
        SubCommandsSyntaxPosition += 1
        h.Index = SubCommandsIndex

        h.DisplayName = "Help"
        h.Switch = "/?"
        h.ExecuteOnDBLClick = True
        h.PermanentBgColor = globalHelpItemBackgroundColoR_
        h.IsHelpItem = True
        h.SyntaxPosition = SubCommandsSyntaxPosition

        ReDim Preserve InitializeDFSUtilRootImportSetData.Item(SubCommandsIndex)
        InitializeDFSUtilRootImportSetData.Item(SubCommandsIndex) = h

        ' The last index is 4 after five appends, so Count is 5.
        InitializeDFSUtilRootImportSetData.Count = SubCommandsIndex + 1

        Return InitializeDFSUtilRootImportSetData

    End Function

End Module
