''' <summary>
''' Builds the option list for the compare choice under import. It holds a required source that is
''' either a share path or an XML file from an open dialog, a required destination share, a verbose
''' checkbox and help. Positions run from base+1 to base+4 off a local copy of
''' globalNextSyntaxPosition_. InitializeDFSUtilRootImportData calls this while it holds the global
''' one higher, so with 2 there the items get 3 to 6.
''' </summary>
Module Initialize_DFSUtil_Root_Import_Compare_Data

    ''' <summary>
    ''' The result is filled through the function-name variable, and the shared global is only read,
    ''' never written.
    ''' </summary>
    Function InitializeDFSUtilRootImportCompareData() As MyCommandItemCollection


        InitializeDFSUtilRootImportCompareData.ExtractDataOfSelectedItemOnly = False

        InitializeDFSUtilRootImportCompareData.IsEndOfBranch = True
        InitializeDFSUtilRootImportCompareData.CurrentlySelectedItemIndex = -1

        Dim k As MyCommandItem
        k = New MyCommandItem

        Dim SubCommandsIndex As Integer = -1
        Dim SubCommandsSyntaxPosition As Integer = globalNextSyntaxPosition_


        k = InitializeMyCommandItem()

        SubCommandsIndex += 1
        SubCommandsSyntaxPosition += 1
        k.Index = SubCommandsIndex

        ' The browse dialog can fill only the XML-file case of this entry. A share path has to be
        ' typed into the text box.
        k.DisplayName = "\\Source Server\Share or XML Configuration File"
        k.InputControlType = InputControlTypeEnum.TextBox
        k.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        k.IsRequired = True
        k.AutoQuote = True
        k.FileFilterString = "XML files(*.xml)|*.xml"
        k.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        k.SyntaxPosition = SubCommandsSyntaxPosition
        ReDim Preserve InitializeDFSUtilRootImportCompareData.Item(SubCommandsIndex)
        InitializeDFSUtilRootImportCompareData.Item(SubCommandsIndex) = k


        k = InitializeMyCommandItem()
        SubCommandsIndex = SubCommandsIndex + 1
        SubCommandsSyntaxPosition += 1
        k.Index = SubCommandsIndex
        ' No BrowseDialogType is set, so the destination keeps whatever InitializeMyCommandItem
        ' gives it.
        k.DisplayName = "\\Destination Server\Share"
        k.InputControlType = InputControlTypeEnum.TextBox
        k.IsRequired = True
        k.AutoQuote = True
        k.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        k.SyntaxPosition = SubCommandsSyntaxPosition
        ReDim Preserve InitializeDFSUtilRootImportCompareData.Item(SubCommandsIndex)
        InitializeDFSUtilRootImportCompareData.Item(SubCommandsIndex) = k


        k = InitializeMyCommandItem()
        SubCommandsIndex = SubCommandsIndex + 1
        SubCommandsSyntaxPosition += 1
        k.Index = SubCommandsIndex
        k.DisplayName = "Verbose"
        ' Verbose is the only switch-bearing option, and help still follows it in position order.
        k.Switch = "verbose"
        k.InputControlType = InputControlTypeEnum.CheckBox
        k.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        k.SyntaxPosition = SubCommandsSyntaxPosition
        ReDim Preserve InitializeDFSUtilRootImportCompareData.Item(SubCommandsIndex)
        InitializeDFSUtilRootImportCompareData.Item(SubCommandsIndex) = k


        Dim h As MyCommandItem
        ' Help is built from New rather than InitializeMyCommandItem and gets the help background
        ' color and IsHelpItem.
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

        ReDim Preserve InitializeDFSUtilRootImportCompareData.Item(SubCommandsIndex)
        InitializeDFSUtilRootImportCompareData.Item(SubCommandsIndex) = h

        ' The last index is 3, so Count is 4.
        InitializeDFSUtilRootImportCompareData.Count = SubCommandsIndex + 1

        Return InitializeDFSUtilRootImportCompareData

    End Function

End Module
