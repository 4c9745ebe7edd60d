''' <summary>
''' Builds the option list for replacing an installation image. It is a leaf MyCommandItemCollection
''' of twelve items laid out like the boot-image builder, except that the image type is fixed to
''' install, there is no architecture choice, and image group and source image fields are added. It
''' is the second child created by InitializeWdsUtilReplaceImageData, which resets the shared
''' globalNextSyntaxPosition_ counter before each child, so this builder starts from the same base
''' as the boot-image one. The counter is bumped once, items are numbered from a local copy, and
''' each item is appended by growing j.Item with ReDim Preserve before Count is set from the final
''' index. The image name, image type and replacement .wim path are the required items.
''' </summary>
Module WdsUtil_ReplaceImage_InstallationImage
    Public Function InitializeWdsUtilReplaceImageInstallationImageData() As MyCommandItemCollection
        Dim j As New MyCommandItemCollection
        ' False because the options come from this leaf's own items; the replace-image menu above
        ' it sets True so only the picked branch is used.
        j.ExtractDataOfSelectedItemOnly = False
        j.IsEndOfBranch = True
        j.CurrentlySelectedItemIndex = -1

        Dim mySubItem As New MyCommandItem
        Dim index As Integer = -1
        ' Worked example: a counter of 20 on entry becomes 21. The image name then gets 24, server
        ' 25, image type 26, image group 27, file name 28, replacement path 29, source image 30,
        ' display name 31, description 32 and help 33.
        globalNextSyntaxPosition_ += 1
        Dim globalNextSyntaxPosition As Integer = globalNextSyntaxPosition_
        '      [/Progress]
        '[/Verbose]
        '/Image:<ImageName name>
        '/ImageType:<[boot ¦ install]>
        '[/Server:<ServerName>]
        '/ImageGroup:<ImageGroupName>
        '/Name:<DisplayName>
        '/Filename:<FilePath>
        '/ReplacementImage /ImageFile:<FilePath>
        '[/SourceImage:<ImageName (to replace)>]
        'shared
        '/Name:<DisplayName>
        '/Description:<Description>

#Region "..................display progress status............./progress"
        mySubItem = InitializeMyCommandItem()
        index += 1
        globalNextSyntaxPosition += 1
        mySubItem.Index = index
        mySubItem.DisplayName = "Display progress status"
        mySubItem.Switch = "/progress"
        ' Group index 65 matches the progress items in the other builders here, just as 66 and 67
        ' match for verbose and server.
        mySubItem.SharedValuesGroupIndex = 65
        mySubItem.InputControlType = InputControlTypeEnum.CheckBox
        mySubItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' A fixed position of 2 is used, but the local counter still advances so the following
        ' items keep their numbers.
        mySubItem.SyntaxPosition = 2
        ReDim Preserve j.Item(index)
        j.Item(index) = mySubItem

#End Region
#Region ".................display verbose output...............[/Verbose]"
        mySubItem = InitializeMyCommandItem()
        index += 1
        globalNextSyntaxPosition += 1
        mySubItem.Index = index
        mySubItem.DisplayName = "Display verbose output"
        mySubItem.Switch = "/verbose"
        mySubItem.SharedValuesGroupIndex = 66
        mySubItem.InputControlType = InputControlTypeEnum.CheckBox
        mySubItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' Fixed at 3, the same value the verbose item uses in the sibling builders.
        mySubItem.SyntaxPosition = 3
        ReDim Preserve j.Item(index)
        j.Item(index) = mySubItem

#End Region

#Region ".................Image name...............[/Image:<ImageName name>]"
        mySubItem = InitializeMyCommandItem()
        index += 1
        globalNextSyntaxPosition += 1
        mySubItem.Index = index
        mySubItem.DisplayName = "Image name"
        mySubItem.Switch = "/image:"
        mySubItem.InputControlType = InputControlTypeEnum.TextBox
        mySubItem.IsRequired = True
        mySubItem.AutoQuote = True
        mySubItem.ConcatenateTextValueToPrevText = True
        mySubItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mySubItem.SyntaxPosition = globalNextSyntaxPosition
        ReDim Preserve j.Item(index)
        j.Item(index) = mySubItem

#End Region

#Region ".................server name...............[/Server:<ServerName>]"
        mySubItem = InitializeMyCommandItem()
        index += 1
        globalNextSyntaxPosition += 1
        mySubItem.Index = index
        mySubItem.DisplayName = "server name"
        mySubItem.Switch = "/server:"
        mySubItem.SharedValuesGroupIndex = 67
        mySubItem.InputControlType = InputControlTypeEnum.TextBox
        mySubItem.AutoQuote = True
        mySubItem.ConcatenateTextValueToPrevText = True
        mySubItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mySubItem.SyntaxPosition = globalNextSyntaxPosition
        ReDim Preserve j.Item(index)
        j.Item(index) = mySubItem

#End Region

#Region " Image Type "
        index += 1 : globalNextSyntaxPosition += 1
        mySubItem = InitializeMyCommandItem()
        mySubItem.Index = index
        mySubItem.DisplayName = "Image Type"
        ' The value install is part of the switch, so this branch always emits /imagetype:install.
        ' The checkbox is read-only, required, and starts checked on the item and in the list
        ' view.
        mySubItem.Switch = "/imagetype:install"
        mySubItem.InputControlType = InputControlTypeEnum.CheckBox
        mySubItem.IsReadOnly = True
        mySubItem.IsRequired = True
        mySubItem.IsChecked = True
        mySubItem.IsCheckedInListview = True
        mySubItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        mySubItem.SyntaxPosition = globalNextSyntaxPosition
        ReDim Preserve j.Item(index)
        j.Item(index) = mySubItem
#End Region

#Region ".................Image Group name ...............[/ImageGroup:<ImageGroupName>]"
        mySubItem = InitializeMyCommandItem()
        index += 1
        globalNextSyntaxPosition += 1
        mySubItem.Index = index
        mySubItem.DisplayName = "Image Group name "
        ' Image group, file name, source image, display name and description are all optional
        ' here; none of them sets IsRequired.
        mySubItem.Switch = "/imagegroup:"
        mySubItem.InputControlType = InputControlTypeEnum.TextBox
        mySubItem.AutoQuote = True
        mySubItem.ConcatenateTextValueToPrevText = True
        mySubItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mySubItem.SyntaxPosition = globalNextSyntaxPosition
        ReDim Preserve j.Item(index)
        j.Item(index) = mySubItem

#End Region

#Region ".................image file name...............[/Filename:<FilePath>]"
        mySubItem = InitializeMyCommandItem()
        index += 1
        globalNextSyntaxPosition += 1
        mySubItem.Index = index
        mySubItem.DisplayName = "image file name"
        mySubItem.Switch = "/filename:"
        mySubItem.InputControlType = InputControlTypeEnum.TextBox
        ' This browse item gets no FileFilterString, unlike the replacement path below it.
        mySubItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen 'allows the value of the inputcontrol to be browsed and selected form disk
        mySubItem.AutoQuote = True
        mySubItem.ConcatenateTextValueToPrevText = True
        mySubItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mySubItem.SyntaxPosition = globalNextSyntaxPosition
        ReDim Preserve j.Item(index)
        j.Item(index) = mySubItem

#End Region

#Region ".................new .wim file path...............[/ReplacementImage] [/ImageFile:<FilePath>]"
        mySubItem = InitializeMyCommandItem()
        index += 1
        globalNextSyntaxPosition += 1
        mySubItem.Index = index
        mySubItem.DisplayName = "new .wim file path"
        ' Two wdsutil switches share one string, so they are written together before the value, as
        ' /replacementimage /imagefile:<path>.
        mySubItem.Switch = "/replacementimage /imagefile:"
        mySubItem.InputControlType = InputControlTypeEnum.TextBox
        mySubItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen 'allows the value of the inputcontrol to be browsed and selected form disk
        mySubItem.IsRequired = True
        mySubItem.AutoQuote = True
        ' Uses the standard .NET file-dialog filter format: a description, a bar, then the
        ' pattern.
        mySubItem.FileFilterString = "WIM files(*.wim)|*.wim"
        mySubItem.ConcatenateTextValueToPrevText = True
        mySubItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mySubItem.SyntaxPosition = globalNextSyntaxPosition
        ReDim Preserve j.Item(index)
        j.Item(index) = mySubItem

#End Region

#Region ".................Source Image name...............[/SourceImage:<ImageName (to replace)>]"
        mySubItem = InitializeMyCommandItem()
        index += 1
        globalNextSyntaxPosition += 1
        mySubItem.Index = index
        mySubItem.DisplayName = "Source Image name"
        ' This item sits after the replacement path, so its syntax position follows that order: 30
        ' in the worked example above.
        mySubItem.Switch = "/sourceimage:"
        mySubItem.InputControlType = InputControlTypeEnum.TextBox
        mySubItem.AutoQuote = True
        mySubItem.ConcatenateTextValueToPrevText = True
        mySubItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mySubItem.SyntaxPosition = globalNextSyntaxPosition
        ReDim Preserve j.Item(index)
        j.Item(index) = mySubItem

#End Region
#Region ".................Image display name...............[/Name:<DisplayName>]"
        mySubItem = InitializeMyCommandItem()
        index += 1
        globalNextSyntaxPosition += 1
        mySubItem.Index = index
        mySubItem.DisplayName = "Image display name"
        mySubItem.Switch = "/name:"
        mySubItem.InputControlType = InputControlTypeEnum.TextBox
        mySubItem.AutoQuote = True
        mySubItem.ConcatenateTextValueToPrevText = True
        mySubItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mySubItem.SyntaxPosition = globalNextSyntaxPosition
        ReDim Preserve j.Item(index)
        j.Item(index) = mySubItem

#End Region
#Region ".................Image description...............[/Description:<Description>]"
        mySubItem = InitializeMyCommandItem()
        index += 1
        globalNextSyntaxPosition += 1
        mySubItem.Index = index
        mySubItem.DisplayName = "Image description"
        mySubItem.Switch = "/description:"
        mySubItem.InputControlType = InputControlTypeEnum.TextBox
        mySubItem.AutoQuote = True
        mySubItem.ConcatenateTextValueToPrevText = True
        mySubItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mySubItem.SyntaxPosition = globalNextSyntaxPosition
        ReDim Preserve j.Item(index)
        j.Item(index) = mySubItem

#End Region


        ' The help item is created with New rather than InitializeMyCommandItem, and it sets no
        ' input control type.
        Dim newItem As New MyCommandItem

#Region " Help  "
        index += 1 : globalNextSyntaxPosition += 1
        newItem.Index = index
        newItem.DisplayName = "Help"
        newItem.Switch = "/?"
        newItem.ExecuteOnDBLClick = True
        newItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        newItem.IsHelpItem = True 'marks this item to avoid being added to the "command to be executed" string
        newItem.SyntaxPosition = globalNextSyntaxPosition
        ReDim Preserve j.Item(index)
        j.Item(index) = newItem
#End Region


        ' Indexes ran from 0 to 11, so Count is 12.
        j.Count = index + 1

        Return j
    End Function
End Module
