''' <summary>
''' Builds the ordered list of command items behind the WdsUtil get-image command: the shared
''' /progress and /verbose checkboxes, text boxes for image, server, group and file names, two combo
''' boxes with fixed choices, and a closing help item. It also declares the ValuesGroup ids that the
''' builders below use to tag their common switches. The single function fills its own result
''' variable step by step. It creates each item with InitializeMyCommandItem, sets its fields and
''' appends it with ReDim Preserve, so every item's Index equals its array slot. It advances the
''' shared globalNextSyntaxPosition_ counter once on entry and takes later syntax positions from a
''' local copy, then sets Count last.
''' </summary>
Module WdsUtil_Get_Image

    ''' <summary>
    ''' Shared-values group ids of the WdsUtil switches that every subcommand carries; the other
    ''' WdsUtil builders set the same ids as literals (65, 66, 67).
    ''' </summary>
    Public Enum ValuesGroup
        ''' <summary>
        ''' The /progress and /verbose items of the first four builders below, and the /server: item
        ''' of every builder that has one, are tagged with these ids.
        ''' </summary>
        Progress = 65
        Verbose = 66
        ServerName = 67
    End Enum

    ''' <summary>
    ''' Returns nine items with Index 0 to 8 in switch order; the function name itself is the result
    ''' variable, so each field assignment below writes straight into the returned value.
    ''' </summary>
    Function InitializeWdsUtilGetImageData() As MyCommandItemCollection
        Dim dummyData As MyCommandItem

        ' Collection-wide settings come before any item; CurrentlySelectedItemIndex starts at -1,
        ' outside the valid range 0 to Count-1, as nothing is selected yet.
        InitializeWdsUtilGetImageData.ExtractDataOfSelectedItemOnly = False
        InitializeWdsUtilGetImageData.IsEndOfBranch = True
        InitializeWdsUtilGetImageData.CurrentlySelectedItemIndex = -1

        dummyData = New MyCommandItem
        Dim dummyIndex As Integer = -1
        ' The shared counter moves by one per call and is then copied; the positions handed out
        ' below are offsets from the copy and are never written back. Example: if
        ' globalNextSyntaxPosition_ is 5 on entry, it becomes 6, and the copy then reaches 7 at
        ' /progress, 8 at /verbose and 9 at /image:.
        globalNextSyntaxPosition_ += 1


        Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_

        dummyData = InitializeMyCommandItem()
        ' dummyIndex starts at -1 so this first increment yields 0; each item repeats the same
        ' create, increment, fill and append steps.
        dummyIndex += 1

        currentSyntaxPosition += 1


        'dataitem: /progress
        dummyData.Index = dummyIndex
        dummyData.DisplayName = "Display progress status"

        dummyData.Switch = "/progress"
        dummyData.SharedValuesGroupIndex = ValuesGroup.Progress
        dummyData.InputControlType = InputControlTypeEnum.CheckBox

        dummyData.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' Fixed at 2 instead of currentSyntaxPosition, as /verbose is fixed at 3, so these
        ' switches keep the same position in every builder that has them whatever the counter
        ' holds.
        dummyData.SyntaxPosition = 2

        ' ReDim Preserve grows Item to dummyIndex + 1 slots and keeps the items already stored, so
        ' the new item lands in the last slot.
        ReDim Preserve InitializeWdsUtilGetImageData.Item(dummyIndex)
        InitializeWdsUtilGetImageData.Item(dummyIndex) = dummyData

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

        ReDim Preserve InitializeWdsUtilGetImageData.Item(dummyIndex)
        InitializeWdsUtilGetImageData.Item(dummyIndex) = dummyData

        'next item..

        dummyData = InitializeMyCommandItem()
        dummyIndex += 1

        currentSyntaxPosition += 1


        'dataitem: "/image: <ImageName>"
        dummyData.Index = dummyIndex
        dummyData.DisplayName = "image name "

        dummyData.Switch = "/image:"
        dummyData.InputControlType = InputControlTypeEnum.TextBox
        ' One of two required items in this list; the other is the Image Type combo.
        dummyData.IsRequired = True
        dummyData.AutoQuote = True
        dummyData.ConcatenateTextValueToPrevText = True

        dummyData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' With G as the counter value after entry, /image: gets G+3; /server: gets G+4 and each
        ' later item one more, up to G+9 for Help.
        dummyData.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve InitializeWdsUtilGetImageData.Item(dummyIndex)
        InitializeWdsUtilGetImageData.Item(dummyIndex) = dummyData

        dummyData = InitializeMyCommandItem()
        dummyIndex += 1

        currentSyntaxPosition += 1

        'dataitem: "/server: ServerName"
        dummyData.Index = dummyIndex
        dummyData.DisplayName = "server name "

        dummyData.Switch = "/server:"
        dummyData.SharedValuesGroupIndex = ValuesGroup.ServerName
        dummyData.InputControlType = InputControlTypeEnum.TextBox
        dummyData.AutoQuote = True
        dummyData.ConcatenateTextValueToPrevText = True

        dummyData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyData.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve InitializeWdsUtilGetImageData.Item(dummyIndex)
        InitializeWdsUtilGetImageData.Item(dummyIndex) = dummyData

        dummyData = InitializeMyCommandItem()
        dummyIndex += 1

        currentSyntaxPosition += 1

        'dataitem: "/imagetype:<boot|install>"

        IncrementComboIndex(True, True)

        dummyData.Index = dummyIndex
        dummyData.DisplayName = "Image Type"

        dummyData.Switch = "/imagetype:"
        dummyData.InputControlType = InputControlTypeEnum.ComboBox
        dummyData.IsRequired = True
        ' Each entry pairs a DataItem label with a DataValue; this combo offers the values boot
        ' and install.
        SetComboBoxData(ComboBoxItems:=dummyData.ComboBoxItems, _
                        DataItem:="boot image", DataValue:="boot", _
                        Index:=IncrementComboIndex(False, False))   ' increment value after adding item
        SetComboBoxData(ComboBoxItems:=dummyData.ComboBoxItems, _
                        DataItem:="installation image", DataValue:="install", _
                        Index:=IncrementComboIndex(False, False))   ' increment value after adding item
        dummyData.ConcatenateTextValueToPrevText = True

        dummyData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyData.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve InitializeWdsUtilGetImageData.Item(dummyIndex)
        InitializeWdsUtilGetImageData.Item(dummyIndex) = dummyData

        'next item..

        dummyData = InitializeMyCommandItem()
        dummyIndex += 1

        currentSyntaxPosition += 1

        'dataitem: "/architecture: [x86|ia64|x64]"

        IncrementComboIndex(True, True)

        dummyData.Index = dummyIndex
        dummyData.DisplayName = "Image Architecture"

        dummyData.Switch = "/architecture:"
        ' The policy names /imagetype:boot, which is the Image Type switch followed by its boot
        ' DataValue, so this item is linked to that combo choice.
        dummyData.DependencyPolicies = "/imagetype:boot^13~2"
        dummyData.InputControlType = InputControlTypeEnum.ComboBox
        SetComboBoxData(ComboBoxItems:=dummyData.ComboBoxItems, _
                        DataItem:="x86", DataValue:="x86", _
                        Index:=IncrementComboIndex(False, False))   ' increment value after adding item
        SetComboBoxData(ComboBoxItems:=dummyData.ComboBoxItems, _
                        DataItem:="IA64", DataValue:="ia64", _
                        Index:=IncrementComboIndex(False, False))   ' increment value after adding item
        SetComboBoxData(ComboBoxItems:=dummyData.ComboBoxItems, _
                        DataItem:="x64", DataValue:="x64", _
                        Index:=IncrementComboIndex(False, False))   ' increment value after adding item
        dummyData.ConcatenateTextValueToPrevText = True

        dummyData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyData.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve InitializeWdsUtilGetImageData.Item(dummyIndex)
        InitializeWdsUtilGetImageData.Item(dummyIndex) = dummyData

        'next item..

        dummyData = InitializeMyCommandItem()
        dummyIndex += 1

        currentSyntaxPosition += 1


        'dataitem: "/imagegroup: <GroupName>"
        dummyData.Index = dummyIndex
        dummyData.DisplayName = "Image Group name "

        dummyData.Switch = "/imagegroup:"
        ' Like the Architecture policy, but it names /imagetype:install, the install choice of the
        ' Image Type combo.
        dummyData.DependencyPolicies = "/imagetype:install^12~2"
        dummyData.InputControlType = InputControlTypeEnum.TextBox

        dummyData.AutoQuote = True
        dummyData.ConcatenateTextValueToPrevText = True

        dummyData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyData.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve InitializeWdsUtilGetImageData.Item(dummyIndex)
        InitializeWdsUtilGetImageData.Item(dummyIndex) = dummyData

        'next item..

        dummyData = InitializeMyCommandItem()
        dummyIndex += 1

        currentSyntaxPosition += 1

        'dataitem: "/filename: <FileName>"
        dummyData.Index = dummyIndex
        dummyData.DisplayName = "image file name"

        dummyData.Switch = "/filename:"
        dummyData.InputControlType = InputControlTypeEnum.TextBox
        ' FileOpen lets the file name be picked in a dialog; the item is still a text box and is
        ' not required.
        dummyData.BrowseDialogType = BrowseDialogTypeStruct.FileOpen

        dummyData.AutoQuote = True
        dummyData.ConcatenateTextValueToPrevText = True

        dummyData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyData.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve InitializeWdsUtilGetImageData.Item(dummyIndex)
        InitializeWdsUtilGetImageData.Item(dummyIndex) = dummyData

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


        ReDim Preserve InitializeWdsUtilGetImageData.Item(dummyIndex)
        InitializeWdsUtilGetImageData.Item(dummyIndex) = dummyData2


        ' dummyIndex holds the last index used, 8 here, so Count becomes 9, matching the slots in
        ' Item.
        InitializeWdsUtilGetImageData.Count = dummyIndex + 1


        Return InitializeWdsUtilGetImageData
    End Function
End Module
