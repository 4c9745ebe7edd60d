''' <summary>
''' Builds the command items for the WdsUtil get-imagegroup command: the shared /progress and
''' /verbose checkboxes, a required /imagegroup: name, an optional /server: name, a /detailed
''' checkbox and a closing help item. The function fills its own result variable, creating each item
''' with InitializeMyCommandItem and appending it with ReDim Preserve so that Index matches its
''' slot. It advances the shared globalNextSyntaxPosition_ once on entry, gives the later items
''' positions counted from a local copy, and sets Count after the last append.
''' </summary>
Module WdsUtil_Get_ImageGroup

    ''' <summary>
    ''' Returns six items, Index 0 to 5: /progress, /verbose, /imagegroup:, /server:, /detailed and
    ''' Help.
    ''' </summary>
    Function InitializeWdsUtilGetImageGroupData() As MyCommandItemCollection
        Dim dummyData As MyCommandItem


        InitializeWdsUtilGetImageGroupData.ExtractDataOfSelectedItemOnly = False
        InitializeWdsUtilGetImageGroupData.IsEndOfBranch = True
        InitializeWdsUtilGetImageGroupData.CurrentlySelectedItemIndex = -1

        dummyData = New MyCommandItem
        Dim dummyIndex As Integer = -1
        ' If the counter is G after this step, /imagegroup: gets G+3, /server: G+4, /detailed G+5
        ' and Help G+6; the counter itself stays at G.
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
        ' Fixed at 2, with /verbose at 3, as in the other builders, rather than taken from the
        ' local copy.
        dummyData.SyntaxPosition = 2


        ReDim Preserve InitializeWdsUtilGetImageGroupData.Item(dummyIndex)
        InitializeWdsUtilGetImageGroupData.Item(dummyIndex) = dummyData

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

        ReDim Preserve InitializeWdsUtilGetImageGroupData.Item(dummyIndex)
        InitializeWdsUtilGetImageGroupData.Item(dummyIndex) = dummyData

        'next item....

        dummyData = InitializeMyCommandItem()
        dummyIndex += 1

        currentSyntaxPosition += 1


        'dataitem: "/imagegroup: <ImageGroupName>"
        dummyData.Index = dummyIndex
        dummyData.DisplayName = "Image Group name"

        dummyData.Switch = "/imagegroup:"
        dummyData.InputControlType = InputControlTypeEnum.TextBox
        ' The only required item here; unlike the /imagegroup: item of the get-image builder it
        ' carries no dependency policy.
        dummyData.IsRequired = True
        dummyData.AutoQuote = True
        dummyData.ConcatenateTextValueToPrevText = True

        dummyData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyData.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve InitializeWdsUtilGetImageGroupData.Item(dummyIndex)
        InitializeWdsUtilGetImageGroupData.Item(dummyIndex) = dummyData

        dummyData = InitializeMyCommandItem()
        dummyIndex += 1

        currentSyntaxPosition += 1

        'dataitem: "/server: ServerName"
        dummyData.Index = dummyIndex
        dummyData.DisplayName = "Server name "

        dummyData.Switch = "/server:"
        ' Tagged with the same ServerName group as the /server: items of the get-image, multicast
        ' and namespace builders.
        dummyData.SharedValuesGroupIndex = ValuesGroup.ServerName
        dummyData.InputControlType = InputControlTypeEnum.TextBox
        dummyData.AutoQuote = True
        dummyData.ConcatenateTextValueToPrevText = True

        dummyData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyData.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve InitializeWdsUtilGetImageGroupData.Item(dummyIndex)
        InitializeWdsUtilGetImageGroupData.Item(dummyIndex) = dummyData

        dummyData = InitializeMyCommandItem()
        dummyIndex += 1

        currentSyntaxPosition += 1


        'dataitem: "/detailed"
        dummyData.Index = dummyIndex
        dummyData.DisplayName = "Return image metadata from each image"

        dummyData.Switch = "/detailed"
        ' /detailed takes no value, so it sets neither AutoQuote nor
        ' ConcatenateTextValueToPrevText.
        dummyData.InputControlType = InputControlTypeEnum.CheckBox
        dummyData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyData.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve InitializeWdsUtilGetImageGroupData.Item(dummyIndex)
        InitializeWdsUtilGetImageGroupData.Item(dummyIndex) = dummyData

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

        ReDim Preserve InitializeWdsUtilGetImageGroupData.Item(dummyIndex)
        InitializeWdsUtilGetImageGroupData.Item(dummyIndex) = dummyData2

        ' The last index is 5, so Count is 6.
        InitializeWdsUtilGetImageGroupData.Count = dummyIndex + 1

        Return InitializeWdsUtilGetImageGroupData
    End Function
End Module
