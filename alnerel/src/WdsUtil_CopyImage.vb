' Builds the option list for a WDSUTIL command that copies an install image under a new name and
' file, ending with a help item. Other options cover server, group and description settings.
' InitializeWdsUtilCopyImageData appends items to the Item array from index 0 and seeds its syntax
' positions once from the shared globalNextSyntaxPosition_. The source and destination file items
' both use the /filename: switch, so only their order tells them apart. The returned collection's
' Count comes from the last index.
Imports System.IO

Module WdsUtil_CopyImage

    'Start Code for File WDSUTIL.EXE
    Function InitializeWdsUtilCopyImageData() As MyCommandItemCollection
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
        ' Each call raises the shared counter by one, so entering at 30 gives syntaxPosIndex 31.
        ' The progress and verbose steps reach 32 and 33 while using fixed positions 2 and 3, and
        ' the image name item gets 34.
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
        y.DisplayName = "Image name"
        y.Switch = "/image:"
        y.InputControlType = InputControlTypeEnum.TextBox
        ' Image name, image type, both file names and the destination name are required here;
        ' server, group and description are not.
        y.IsRequired = True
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
        y.DisplayName = "Server name "
        y.Switch = "/server:"
        ' Server carries group 67, as the server item does in the device approval list.
        y.SharedValuesGroupIndex = 67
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
        y.DisplayName = "Image Type"
        ' The value Install is part of the switch text itself. The item is set required, read-only
        ' and checked from the start rather than taking typed input.
        y.Switch = "/imagetype:Install"
        y.InputControlType = InputControlTypeEnum.CheckBox
        y.IsRequired = True
        y.IsReadOnly = True
        y.IsChecked = True
        y.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        y.SyntaxPosition = syntaxPosIndex
        ReDim Preserve t.Item(intItemIndex)
        t.Item(intItemIndex) = y

        y = InitializeMyCommandItem()

        intItemIndex += 1
        syntaxPosIndex += 1

        y.Index = intItemIndex
        y.DisplayName = "Image group name"
        y.Switch = "/imagegroup:"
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
        y.DisplayName = "file name of the image to be copied"
        ' The source file name and the destination file name below share the switch text
        ' /filename:. They differ by index, syntax position and browse dialog type, FileOpen here
        ' and FileSave there.
        y.Switch = "/filename:"
        y.InputControlType = InputControlTypeEnum.TextBox
        y.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        y.IsRequired = True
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
        y.DisplayName = "Destination image name"
        ' This two-token switch holds /destinationimage before /name:, setting it apart from the
        ' source image's /image: switch.
        y.Switch = "/destinationimage /name:"
        y.InputControlType = InputControlTypeEnum.TextBox
        y.IsRequired = True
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
        y.DisplayName = "Destination image file name"
        y.Switch = "/filename:"
        y.InputControlType = InputControlTypeEnum.TextBox
        ' No FileFilterString is set on either file item in this list, unlike the conversion
        ' list's .sif and .wim filters.
        y.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        y.IsRequired = True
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

        Dim helpItem As MyCommandItem
        ' Help is built with New rather than InitializeMyCommandItem. It takes index 10 and the
        ' syntax position after the description item.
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

        ' Ten options at 0 through 9 plus help at 10 make Count 11.
        t.Count = intItemIndex + 1
        InitializeWdsUtilCopyImageData = t
    End Function
    'End Code for File WDSUTIL.EXE

End Module
