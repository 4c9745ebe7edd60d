''' <summary>
''' Builds the option list for replacing a boot image. It is a leaf MyCommandItemCollection of
''' eleven items: progress and verbose checkboxes, image name, server, a fixed boot image type,
''' architecture choice, file name, the replacement .wim path, display name, description and help.
''' InitializeWdsUtilReplaceImageData resets the shared globalNextSyntaxPosition_ counter to its own
''' value before calling this and the installation-image builder, so both branches number from the
''' same base. This function bumps that counter once, numbers items from a local copy and appends
''' each with ReDim Preserve, so index always names the last filled slot and Count ends as index
''' plus one. Three items are flagged as required: the image name, the image type and the
''' replacement file.
''' </summary>
Module WdsUtil_ReplaceImage_BootImage
    Public Function InitializeWdsUtilReplaceImageBootImageData() As MyCommandItemCollection
        Dim j As New MyCommandItemCollection
        ' False because this leaf's own items form the command options; the parent replace-image
        ' menu sets True to pass on only the branch the user picks.
        j.ExtractDataOfSelectedItemOnly = False
        j.IsEndOfBranch = True
        j.CurrentlySelectedItemIndex = -1

        Dim mySubItem As New MyCommandItem
        Dim index As Integer = -1
        ' Worked example: a counter of 20 on entry becomes 21. From there the image name gets 24,
        ' server 25, image type 26, architecture 27, file name 28, replacement path 29, display
        ' name 30, description 31 and help 32.
        globalNextSyntaxPosition_ += 1
        Dim globalNextSyntaxPosition As Integer = globalNextSyntaxPosition_
        '         [/Progress]
        '[/Verbose]
        '/Image:<ImageName name>
        '/ImageType:<[boot ¦ install]>
        '[/Server:<ServerName>]
        '[/Architecture:<[x86 ¦ ia64 ¦ x64]>]
        '[/Filename:<FilePath>]
        '/ReplacementImage /ImageFile:<FilePath>
        '/Name:<DisplayName>
        '/Description:<Description>

#Region "..................display progress status............./progress"
        mySubItem = InitializeMyCommandItem()
        index += 1
        globalNextSyntaxPosition += 1
        mySubItem.Index = index
        mySubItem.DisplayName = "Display progress status"
        mySubItem.Switch = "/progress"
        ' Uses the same group index 65 as the progress items in the remove-namespace and
        ' installation-image builders; verbose and server likewise reuse 66 and 67.
        mySubItem.SharedValuesGroupIndex = 65
        mySubItem.InputControlType = InputControlTypeEnum.CheckBox
        mySubItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' A fixed position of 2 replaces the counter value here, but the counter is still advanced
        ' so the items after it keep their numbering.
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
        ' Fixed at 3, like the verbose item in the sibling builders.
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
        ' Index is incremented before InitializeMyCommandItem here, unlike in the other regions;
        ' the order has no effect because index is a local integer.
        index += 1 : globalNextSyntaxPosition += 1
        mySubItem = InitializeMyCommandItem()
        mySubItem.Index = index
        mySubItem.DisplayName = "Image Type"
        ' The image type is written into the switch itself, so this branch always emits
        ' /imagetype:boot. The checkbox is read-only, required, and starts checked both on the
        ' item and in the list view.
        mySubItem.Switch = "/imagetype:boot"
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


#Region ".................Image Architecture...............[/Architecture:<[x86 ¦ ia64 ¦ x64]>]"
        mySubItem = InitializeMyCommandItem()
        index += 1
        globalNextSyntaxPosition += 1
        mySubItem.Index = index
        mySubItem.DisplayName = "Image Architecture"
        mySubItem.Switch = "/architecture:"
        ' Combines typed text with a drop-down. AutoQuote is not set here, unlike on the text
        ' items around it.
        mySubItem.InputControlType = InputControlTypeEnum.TextAndComboBox

        ' IncrementComboIndex is called once with True arguments before any entry is added. Each
        ' SetComboBoxData call then takes its index from a further call with False arguments, so
        ' the entries are numbered in the order x86, ia64, x64.
        IncrementComboIndex(True, True)
        SetComboBoxData(mySubItem.ComboBoxItems, "x86", "x86", IncrementComboIndex(False, False))
        SetComboBoxData(mySubItem.ComboBoxItems, "IA64", "ia64", IncrementComboIndex(False, False))
        SetComboBoxData(mySubItem.ComboBoxItems, "x64", "x64", IncrementComboIndex(False, False))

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
        ' This browse item gets no FileFilterString, unlike the replacement path below.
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
        ' One switch string holds two wdsutil switches, so both are written together ahead of the
        ' value, as /replacementimage /imagefile:<path>.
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

        ' The help item is built with New rather than InitializeMyCommandItem, and it sets no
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


        ' Indexes ran from 0 to 10, so Count is 11.
        j.Count = index + 1

        Return j
    End Function
End Module
