' Builds the option list for a WDSUTIL command that converts a RIPrep image into a WIM file,
' ending with a help item. The options cover source and destination paths, name, description, and
' in-place and overwrite settings. InitializeWdsUtilConvRiprepImgData follows the same steps as
' the other list builders. Items are appended to the Item array from index 0, and syntax positions
' come from a local counter seeded once from globalNextSyntaxPosition_. Combo entries are filled
' through IncrementComboIndex and SetComboBoxData in the order shown.
Imports System.IO

Module WdsUtil_ConvRiprepImg

    'Start Code for File WDSUTIL.EXE
    Function InitializeWdsUtilConvRiprepImgData() As MyCommandItemCollection
        Dim t As MyCommandItemCollection
        t = New MyCommandItemCollection
        t.ExtractDataOfSelectedItemOnly = False
        t.IsEndOfBranch = True 'default value
        t.CurrentlySelectedItemIndex = -1 'default value
        Dim y As MyCommandItem
        y = New MyCommandItem
        Dim intItemIndex As Integer = -1
        Dim syntaxPosIndex As Integer
        globalNextSyntaxPosition_ += 1
        ' globalNextSyntaxPosition_ goes up by one per call only. Entering at 20, it leaves at 21;
        ' progress and verbose step the local counter to 22 and 23 while using fixed positions 2
        ' and 3, and the source path item gets 24.
        syntaxPosIndex = globalNextSyntaxPosition_

        y = InitializeMyCommandItem()

        intItemIndex += 1
        syntaxPosIndex += 1

        y.Index = intItemIndex
        y.DisplayName = "Display progress status"
        y.Switch = "/progress"
        y.SharedValuesGroupIndex = 65
        y.InputControlType = InputControlTypeEnum.CheckBox
        y.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        y.SyntaxPosition = 2
        ReDim Preserve t.Item(intItemIndex)
        t.Item(intItemIndex) = y

        y = InitializeMyCommandItem()

        intItemIndex += 1
        syntaxPosIndex += 1

        y.Index = intItemIndex
        y.DisplayName = "Display verbose output"
        y.Switch = "/verbose"
        y.SharedValuesGroupIndex = 66
        y.InputControlType = InputControlTypeEnum.CheckBox
        y.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        y.SyntaxPosition = 3
        ReDim Preserve t.Item(intItemIndex)
        t.Item(intItemIndex) = y

        y = InitializeMyCommandItem()

        intItemIndex += 1
        syntaxPosIndex += 1

        y.Index = intItemIndex
        y.DisplayName = "source RIPrep image file name"
        y.Switch = "/filepath:"
        y.InputControlType = InputControlTypeEnum.TextBox
        y.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        ' The source and destination paths are the only required items in this list.
        y.IsRequired = True
        y.AutoQuote = True 'default value
        ' The source picker uses the .sif filter.
        y.FileFilterString = "SIF files(*.sif)|*.sif"
        y.ConcatenateTextValueToPrevText = True
        y.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        y.SyntaxPosition = syntaxPosIndex
        ReDim Preserve t.Item(intItemIndex)
        t.Item(intItemIndex) = y

        y = InitializeMyCommandItem()

        intItemIndex += 1
        syntaxPosIndex += 1

        y.Index = intItemIndex
        y.DisplayName = "Destination image File path and name"
        ' This switch text holds two tokens, /destinationimage and /filepath:, which sets it apart
        ' from the source item's bare /filepath: switch.
        y.Switch = "/destinationimage /filepath:"
        y.InputControlType = InputControlTypeEnum.TextBox
        ' The destination uses a FileSave browse dialog where the source uses FileOpen, and each
        ' has its own filter.
        y.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        y.IsRequired = True
        y.AutoQuote = True 'default value
        y.FileFilterString = "WIM files(*.wim)|*.wim"
        y.ConcatenateTextValueToPrevText = True
        y.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        y.SyntaxPosition = syntaxPosIndex
        ReDim Preserve t.Item(intItemIndex)
        t.Item(intItemIndex) = y

        y = InitializeMyCommandItem()

        intItemIndex += 1
        syntaxPosIndex += 1

        y.Index = intItemIndex
        y.DisplayName = "Destination image display name "
        y.Switch = "/name:"
        y.InputControlType = InputControlTypeEnum.TextBox
        y.AutoQuote = True 'default value
        y.ConcatenateTextValueToPrevText = True
        y.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        y.SyntaxPosition = syntaxPosIndex
        ReDim Preserve t.Item(intItemIndex)
        t.Item(intItemIndex) = y

        y = InitializeMyCommandItem()

        intItemIndex += 1
        syntaxPosIndex += 1

        y.Index = intItemIndex
        y.DisplayName = "Destination image Description "
        y.Switch = "/description:"
        y.InputControlType = InputControlTypeEnum.TextBox
        y.AutoQuote = True 'default value
        y.ConcatenateTextValueToPrevText = True
        y.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        y.SyntaxPosition = syntaxPosIndex
        ReDim Preserve t.Item(intItemIndex)
        t.Item(intItemIndex) = y

        y = InitializeMyCommandItem()

        intItemIndex += 1
        syntaxPosIndex += 1

        y.Index = intItemIndex
        y.DisplayName = "conversion should take place on original RIPrep image "
        ' The in-place option is a bare check box with no value, no quoting and no concatenation
        ' flag.
        y.Switch = "/inplace"
        y.InputControlType = InputControlTypeEnum.CheckBox
        y.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        y.SyntaxPosition = syntaxPosIndex
        ReDim Preserve t.Item(intItemIndex)
        t.Item(intItemIndex) = y

        y = InitializeMyCommandItem()

        intItemIndex += 1
        syntaxPosIndex += 1

        y.Index = intItemIndex
        y.DisplayName = "Overwrite existing destination file"
        y.Switch = "/overwrite:"
        y.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' The same ordering rule applies here: the (True, True) call comes first, then one (False,
        ' False) call per entry as it is added. The three overwrite values yes, no and append are
        ' added in that order.
        IncrementComboIndex(True, True)
        SetComboBoxData(y.ComboBoxItems, "overwrite the existing file", "yes", IncrementComboIndex(False, False))
        ' The description texts keep their leading and trailing spaces exactly as written.
        SetComboBoxData(y.ComboBoxItems, "cause an error if another file with the same name already exists (default) ", "no", IncrementComboIndex(False, False))
        SetComboBoxData(y.ComboBoxItems, " attach the generated image as a new image within the pre-existing .wim file", "append", IncrementComboIndex(False, False))
        y.ConcatenateTextValueToPrevText = True
        y.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        y.SyntaxPosition = syntaxPosIndex
        ReDim Preserve t.Item(intItemIndex)
        t.Item(intItemIndex) = y

        Dim helpItem As MyCommandItem
        ' As in the other lists, help is built with New rather than InitializeMyCommandItem. It
        ' takes the next index, 8, and the next syntax position.
        helpItem = New MyCommandItem
        intItemIndex += 1
        syntaxPosIndex += 1


        helpItem.Index = intItemIndex
        helpItem.DisplayName = "Help"
        helpItem.Switch = "/?"
        helpItem.ExecuteOnDBLClick = True
        helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True
        helpItem.SyntaxPosition = syntaxPosIndex
        ReDim Preserve t.Item(intItemIndex)
        t.Item(intItemIndex) = helpItem

        ' Eight options at 0 through 7 plus help at 8 make Count 9.
        t.Count = intItemIndex + 1
        InitializeWdsUtilConvRiprepImgData = t
    End Function
    'End Code for File WDSUTIL.EXE

End Module
