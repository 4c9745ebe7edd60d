''' <summary>
''' Builds the command items for the WdsUtil get-imagefile command: the shared /progress and
''' /verbose checkboxes, a required /imagefile: path with a file-open dialog, a /detailed checkbox
''' and a closing help item. The function follows the same steps as the get-image builder: its own
''' name holds the result, each item comes from InitializeMyCommandItem and is appended with ReDim
''' Preserve so that Index matches its slot, and Count is set last. It advances
''' globalNextSyntaxPosition_ once and numbers the later items from a local copy.
''' </summary>
Module WdsUtil_Get_ImageFile

    ''' <summary>
    ''' Returns five items, Index 0 to 4: /progress, /verbose, /imagefile:, /detailed and Help.
    ''' </summary>
    Function InitializeWdsUtilGetImageFileData() As MyCommandItemCollection
        Dim dummyData As MyCommandItem


        InitializeWdsUtilGetImageFileData.ExtractDataOfSelectedItemOnly = False
        InitializeWdsUtilGetImageFileData.IsEndOfBranch = True
        InitializeWdsUtilGetImageFileData.CurrentlySelectedItemIndex = -1

        dummyData = New MyCommandItem
        Dim dummyIndex As Integer = -1
        ' If the counter is G after this step, /imagefile: gets position G+3, /detailed G+4 and
        ' Help G+5.
        globalNextSyntaxPosition_ += 1

        Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_

        dummyData = InitializeMyCommandItem()
        dummyIndex += 1

        currentSyntaxPosition += 1


        'dataitem: /progress
        dummyData.Index = dummyIndex
        dummyData.DisplayName = "Display progress status"

        dummyData.Switch = "/progress"
        dummyData.SharedValuesGroupIndex = ValuesGroup.Progress
        dummyData.InputControlType = InputControlTypeEnum.CheckBox

        dummyData.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' The same fixed position as /progress in the other builders that have it.
        dummyData.SyntaxPosition = 2

        ReDim Preserve InitializeWdsUtilGetImageFileData.Item(dummyIndex)
        InitializeWdsUtilGetImageFileData.Item(dummyIndex) = dummyData

        dummyData = InitializeMyCommandItem()
        dummyIndex += 1

        currentSyntaxPosition += 1


        'dataitem: "/verbose"
        dummyData.Index = dummyIndex
        dummyData.DisplayName = "Display verbose output"

        dummyData.Switch = "/verbose"
        dummyData.SharedValuesGroupIndex = ValuesGroup.Verbose
        dummyData.InputControlType = InputControlTypeEnum.CheckBox

        dummyData.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        dummyData.SyntaxPosition = 3

        ReDim Preserve InitializeWdsUtilGetImageFileData.Item(dummyIndex)
        InitializeWdsUtilGetImageFileData.Item(dummyIndex) = dummyData

        'next item..

        dummyData = InitializeMyCommandItem()
        dummyIndex += 1

        currentSyntaxPosition += 1


        'dataitem: "/imagefile: <ImagePath>"
        dummyData.Index = dummyIndex
        dummyData.DisplayName = "Image File path"

        dummyData.Switch = "/imagefile:"
        dummyData.InputControlType = InputControlTypeEnum.TextBox
        ' The only required item here; AutoQuote is set as on every free-text item in these
        ' builders.
        dummyData.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        dummyData.IsRequired = True
        dummyData.AutoQuote = True
        dummyData.ConcatenateTextValueToPrevText = True
        dummyData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyData.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve InitializeWdsUtilGetImageFileData.Item(dummyIndex)
        InitializeWdsUtilGetImageFileData.Item(dummyIndex) = dummyData

        ' next item..
        dummyData = InitializeMyCommandItem()
        dummyIndex += 1

        currentSyntaxPosition += 1

        'dataitem: "/detailed"
        dummyData.Index = dummyIndex
        dummyData.DisplayName = "Return all image metadata from each image"

        dummyData.Switch = "/detailed"
        ' /detailed takes no value, so unlike the text items it sets neither AutoQuote nor
        ' ConcatenateTextValueToPrevText.
        dummyData.InputControlType = InputControlTypeEnum.CheckBox
        dummyData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyData.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve InitializeWdsUtilGetImageFileData.Item(dummyIndex)
        InitializeWdsUtilGetImageFileData.Item(dummyIndex) = dummyData

        'next item...
        Dim dummyData2 As New MyCommandItem
        dummyIndex += 1

        currentSyntaxPosition += 1

        dummyData2.Index = dummyIndex
        dummyData2.DisplayName = "Help"
        dummyData2.Switch = "/?"
        dummyData2.ExecuteOnDBLClick = True
        dummyData2.PermanentBgColor = globalHelpItemBackgroundColoR_
        dummyData2.IsHelpItem = True
        dummyData2.SyntaxPosition = currentSyntaxPosition ' won't be in command line


        ReDim Preserve InitializeWdsUtilGetImageFileData.Item(dummyIndex)
        InitializeWdsUtilGetImageFileData.Item(dummyIndex) = dummyData2


        ' The last index is 4, so Count is 5.
        InitializeWdsUtilGetImageFileData.Count = dummyIndex + 1


        Return InitializeWdsUtilGetImageFileData
    End Function
End Module
