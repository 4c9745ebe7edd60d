''' <summary>
''' Builds and returns the list of options a form offers for one command: two check boxes, a series
''' of text and combo boxes, and a closing help entry. Each item is created, filled in and appended
''' to the collection's Item array in the order listed, so array order is display order. The item's
''' Index comes from the local counter mainposition, and its SyntaxPosition comes from position_.
''' position_ is seeded from the shared counter globalNextSyntaxPosition_, which this function
''' advances by one per call. Count is set only after the last item is added.
''' </summary>
Module WdsUtil_New_CaptureImage
    Function InitializeWdsUtilNewCaptureImageData() As MyCommandItemCollection
        ' These flags are set on the return value before any item is added;
        ' CurrentlySelectedItemIndex of -1 means no item starts out selected.
        InitializeWdsUtilNewCaptureImageData.ExtractDataOfSelectedItemOnly = False
        InitializeWdsUtilNewCaptureImageData.IsEndOfBranch = True
        InitializeWdsUtilNewCaptureImageData.CurrentlySelectedItemIndex = -1


        Dim aItem As New MyCommandItem
        ' mainposition starts at -1 and is raised before each item, so the first item gets index 0
        ' and the array is never larger than the items added so far.
        Dim mainposition As Integer = -1

        ' Shared state: each call to this function moves the global counter on by exactly one,
        ' whatever the number of items it adds.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1

        ' Example: if the global counter is 10 on entry, it becomes 11, position_ starts at 11,
        ' and the first item raises it to 12.
        Dim position_ As Integer = globalNextSyntaxPosition_

        ' Each item is refilled from InitializeMyCommandItem() rather than edited in place, so its
        ' fields start from what that call returns and not from the previous item's settings.
        aItem = InitializeMyCommandItem()

        mainposition = mainposition + 1
        position_ = position_ + 1
        aItem.Index = mainposition
        aItem.DisplayName = "Display progress status"
        aItem.Switch = "/progress"
        aItem.SharedValuesGroupIndex = 65
        aItem.InputControlType = InputControlTypeEnum.CheckBox
        aItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' The two check boxes take the fixed positions 2 and 3 instead of position_, but position_
        ' is still raised for them. With a global of 10 on entry, the server item therefore gets
        ' 14, not 12.
        aItem.SyntaxPosition = 2
        ' ReDim Preserve grows the array by one slot and keeps the earlier items; it must run
        ' before the assignment below, or that index would be out of range.
        ReDim Preserve InitializeWdsUtilNewCaptureImageData.Item(mainposition)
        InitializeWdsUtilNewCaptureImageData.Item(mainposition) = aItem

        aItem = InitializeMyCommandItem()

        mainposition = mainposition + 1
        position_ = position_ + 1
        aItem.Index = mainposition
        aItem.DisplayName = "Display verbose output"
        aItem.Switch = "/verbose"
        aItem.SharedValuesGroupIndex = 66
        aItem.InputControlType = InputControlTypeEnum.CheckBox
        aItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        aItem.SyntaxPosition = 3
        ReDim Preserve InitializeWdsUtilNewCaptureImageData.Item(mainposition)
        InitializeWdsUtilNewCaptureImageData.Item(mainposition) = aItem

        aItem = InitializeMyCommandItem()

        mainposition = mainposition + 1
        position_ = position_ + 1
        aItem.Index = mainposition
        aItem.DisplayName = "Server name "
        aItem.Switch = "/server:"
        ' Only the first three items carry a SharedValuesGroupIndex (65, 66, 67); the rest leave
        ' it at its initial value.
        aItem.SharedValuesGroupIndex = 67
        aItem.InputControlType = InputControlTypeEnum.TextBox
        ' Text boxes set AutoQuote and ConcatenateTextValueToPrevText; the check boxes set
        ' neither.
        aItem.AutoQuote = True
        aItem.ConcatenateTextValueToPrevText = True
        aItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aItem.SyntaxPosition = position_
        ReDim Preserve InitializeWdsUtilNewCaptureImageData.Item(mainposition)
        InitializeWdsUtilNewCaptureImageData.Item(mainposition) = aItem

        aItem = InitializeMyCommandItem()

        mainposition = mainposition + 1
        position_ = position_ + 1
        aItem.Index = mainposition
        aItem.DisplayName = "source boot Image name "
        aItem.Switch = "/image:"
        aItem.InputControlType = InputControlTypeEnum.TextBox
        ' This is one of the three items marked IsRequired here: /image:, /architecture: and
        ' /destinationimage /filepath:.
        aItem.IsRequired = True
        aItem.AutoQuote = True
        aItem.ConcatenateTextValueToPrevText = True
        aItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aItem.SyntaxPosition = position_
        ReDim Preserve InitializeWdsUtilNewCaptureImageData.Item(mainposition)
        InitializeWdsUtilNewCaptureImageData.Item(mainposition) = aItem

        aItem = InitializeMyCommandItem()

        mainposition = mainposition + 1
        position_ = position_ + 1
        aItem.Index = mainposition
        aItem.DisplayName = "Image Architecture"
        aItem.Switch = "/architecture:"
        aItem.InputControlType = InputControlTypeEnum.ComboBox
        aItem.IsRequired = True
        ' IncrementComboIndex(True, True) is called before any entry is added. Each
        ' SetComboBoxData line then calls IncrementComboIndex(False, False) for its index, so the
        ' entries are numbered in the order of these lines.
        IncrementComboIndex(True, True)
        SetComboBoxData(aItem.ComboBoxItems, "x86", "x86", IncrementComboIndex(False, False))
        ' The second and third arguments differ here only in letter case, unlike the x86 and x64
        ' lines.
        SetComboBoxData(aItem.ComboBoxItems, "IA64", "ia64", IncrementComboIndex(False, False))
        SetComboBoxData(aItem.ComboBoxItems, "x64", "x64", IncrementComboIndex(False, False))
        aItem.ConcatenateTextValueToPrevText = True
        aItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aItem.SyntaxPosition = position_
        ReDim Preserve InitializeWdsUtilNewCaptureImageData.Item(mainposition)
        InitializeWdsUtilNewCaptureImageData.Item(mainposition) = aItem

        aItem = InitializeMyCommandItem()

        mainposition = mainposition + 1
        position_ = position_ + 1
        aItem.Index = mainposition
        aItem.DisplayName = "image file name"
        aItem.Switch = "/filename:"
        aItem.InputControlType = InputControlTypeEnum.TextBox
        ' The file name can be picked with an open-file dialog, while the destination below uses a
        ' save dialog.
        aItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        aItem.AutoQuote = True
        aItem.ConcatenateTextValueToPrevText = True
        aItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aItem.SyntaxPosition = position_
        ReDim Preserve InitializeWdsUtilNewCaptureImageData.Item(mainposition)
        InitializeWdsUtilNewCaptureImageData.Item(mainposition) = aItem


        aItem = InitializeMyCommandItem()

        mainposition = mainposition + 1
        position_ = position_ + 1
        aItem.Index = mainposition
        aItem.DisplayName = "Destination image File path and name"
        ' One item carries two switch words, so a single value fills both /destinationimage and
        ' /filepath: at once.
        aItem.Switch = "/destinationimage /filepath:"
        aItem.InputControlType = InputControlTypeEnum.TextBox
        aItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        aItem.IsRequired = True
        aItem.AutoQuote = True
        aItem.ConcatenateTextValueToPrevText = True
        aItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aItem.SyntaxPosition = position_
        ReDim Preserve InitializeWdsUtilNewCaptureImageData.Item(mainposition)
        InitializeWdsUtilNewCaptureImageData.Item(mainposition) = aItem


        aItem = InitializeMyCommandItem()

        mainposition = mainposition + 1
        position_ = position_ + 1
        aItem.Index = mainposition
        aItem.DisplayName = "Destination image display name "
        aItem.Switch = "/name:"
        aItem.InputControlType = InputControlTypeEnum.TextBox
        aItem.AutoQuote = True
        aItem.ConcatenateTextValueToPrevText = True
        aItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aItem.SyntaxPosition = position_
        ReDim Preserve InitializeWdsUtilNewCaptureImageData.Item(mainposition)
        InitializeWdsUtilNewCaptureImageData.Item(mainposition) = aItem

        aItem = InitializeMyCommandItem()

        mainposition = mainposition + 1
        position_ = position_ + 1
        aItem.Index = mainposition
        aItem.DisplayName = "Destination image Description "
        aItem.Switch = "/description:"
        aItem.InputControlType = InputControlTypeEnum.TextBox
        aItem.AutoQuote = True
        aItem.ConcatenateTextValueToPrevText = True
        aItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aItem.SyntaxPosition = position_
        ReDim Preserve InitializeWdsUtilNewCaptureImageData.Item(mainposition)
        InitializeWdsUtilNewCaptureImageData.Item(mainposition) = aItem

        aItem = InitializeMyCommandItem()

        mainposition = mainposition + 1
        position_ = position_ + 1
        aItem.Index = mainposition
        aItem.DisplayName = "overwrite"
        ' The overwrite choice is a combo box like the architecture one, but it is not marked
        ' IsRequired.
        aItem.Switch = "/overwrite:"
        aItem.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(aItem.ComboBoxItems, "yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(aItem.ComboBoxItems, "no", "no", IncrementComboIndex(False, False))
        SetComboBoxData(aItem.ComboBoxItems, "append", "append", IncrementComboIndex(False, False))
        aItem.ConcatenateTextValueToPrevText = True
        aItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aItem.SyntaxPosition = position_
        ReDim Preserve InitializeWdsUtilNewCaptureImageData.Item(mainposition)
        InitializeWdsUtilNewCaptureImageData.Item(mainposition) = aItem

        aItem = InitializeMyCommandItem()

        mainposition = mainposition + 1
        position_ = position_ + 1
        aItem.Index = mainposition
        aItem.DisplayName = "Unattend File Path"
        aItem.Switch = "/unattendfilepath:"
        aItem.InputControlType = InputControlTypeEnum.TextBox
        aItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        aItem.AutoQuote = True
        aItem.ConcatenateTextValueToPrevText = True
        aItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aItem.SyntaxPosition = position_
        ReDim Preserve InitializeWdsUtilNewCaptureImageData.Item(mainposition)
        InitializeWdsUtilNewCaptureImageData.Item(mainposition) = aItem

        ' The help entry is made with New and not with InitializeMyCommandItem(), so it gets only
        ' the type's own defaults plus the fields set below.
        Dim aHelpItem As New MyCommandItem
        mainposition = mainposition + 1
        position_ = position_ + 1
        aHelpItem.Index = mainposition
        aHelpItem.DisplayName = "Help"
        aHelpItem.Switch = "/?"
        ' The help entry is flagged to run on a double click and uses its own background color
        ' instead of a group color.
        aHelpItem.ExecuteOnDBLClick = True
        aHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        aHelpItem.IsHelpItem = True
        aHelpItem.SyntaxPosition = position_
        ReDim Preserve InitializeWdsUtilNewCaptureImageData.Item(mainposition)
        InitializeWdsUtilNewCaptureImageData.Item(mainposition) = aHelpItem
        ' With eleven option items plus help, mainposition ends at 11, so Count is 12 and matches
        ' the array length.
        InitializeWdsUtilNewCaptureImageData.Count = mainposition + 1
    End Function
End Module
