''' <summary>
''' Builds the list of options offered for setting an image group's properties: two checkbox flags,
''' four text switches and a help entry. One function creates each entry and fills in its switch,
''' control type, background colour and place in the command syntax. It then appends the entry to a
''' growing array inside the returned collection. Each call reads and advances the shared counter
''' globalNextSyntaxPosition_ once, so later calls start from a higher syntax position.
''' </summary>
Module WdsUtil_Set_ImageGroup

    Public Function InitializeWdsUtilSetImageGroupData() As MyCommandItemCollection
        Dim mciCollectionRet As New MyCommandItemCollection
        mciCollectionRet.ExtractDataOfSelectedItemOnly = False
        mciCollectionRet.IsEndOfBranch = True
        mciCollectionRet.CurrentlySelectedItemIndex = -1
        Dim mciRet As New MyCommandItem
        ' _index starts at -1 so the first increment yields slot 0; after each block it names the
        ' last slot filled.
        Dim _index As Integer = -1
        ' The shared counter moves by one per call; for example, if it was 5, it becomes 6,
        ' nextSyntaxPos starts at 6, and the items below get 7 through 13 as it advances.
        globalNextSyntaxPosition_ += 1
        Dim nextSyntaxPos As Integer = globalNextSyntaxPosition_
        mciRet = InitializeMyCommandItem()
        _index = _index + 1
        nextSyntaxPos = nextSyntaxPos + 1
        mciRet.Index = _index
        'Flag: display progress status
        mciRet.DisplayName = "Display progress status"
        mciRet.Switch = "/progress"
        mciRet.SharedValuesGroupIndex = 65
        mciRet.InputControlType = InputControlTypeEnum.CheckBox
        mciRet.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' The flags use the fixed positions 2 and 3, yet nextSyntaxPos still advances for them, so
        ' with the example above /imagegroup: lands on 9 rather than 7.
        mciRet.SyntaxPosition = 2
        ' ReDim Preserve grows the array by one slot and keeps the entries already stored, so
        ' _index must be incremented before this line.
        ReDim Preserve mciCollectionRet.Item(_index)
        mciCollectionRet.Item(_index) = mciRet

        mciRet = InitializeMyCommandItem()
        _index = _index + 1
        nextSyntaxPos = nextSyntaxPos + 1
        mciRet.Index = _index
        'Flag: display verbose output
        mciRet.DisplayName = "Display verbose output"
        mciRet.Switch = "/verbose"
        mciRet.SharedValuesGroupIndex = 66
        mciRet.InputControlType = InputControlTypeEnum.CheckBox
        mciRet.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        mciRet.SyntaxPosition = 3
        ReDim Preserve mciCollectionRet.Item(_index)
        mciCollectionRet.Item(_index) = mciRet

        mciRet = InitializeMyCommandItem()
        _index = _index + 1
        nextSyntaxPos = nextSyntaxPos + 1
        mciRet.Index = _index
        'Item /imagegroup:"text" - Required. Name of the image group.
        mciRet.DisplayName = "Image Group name"
        mciRet.Switch = "/imagegroup:"
        mciRet.InputControlType = InputControlTypeEnum.TextBox
        ' Of the seven entries, only the image group name is marked as required; the others may be
        ' left empty.
        mciRet.IsRequired = True
        mciRet.AutoQuote = True
        mciRet.ConcatenateTextValueToPrevText = True
        mciRet.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mciRet.SyntaxPosition = nextSyntaxPos
        ReDim Preserve mciCollectionRet.Item(_index)
        mciCollectionRet.Item(_index) = mciRet

        mciRet = InitializeMyCommandItem()
        _index = _index + 1
        nextSyntaxPos = nextSyntaxPos + 1
        mciRet.Index = _index
        'Item /server:"text" - Optional. Name of the server.
        mciRet.DisplayName = "Server name "
        mciRet.Switch = "/server:"
        ' The server entry joins the first two flags in carrying a SharedValuesGroupIndex (65, 66,
        ' 67); the other text entries leave it unset.
        mciRet.SharedValuesGroupIndex = 67
        mciRet.InputControlType = InputControlTypeEnum.TextBox
        mciRet.AutoQuote = True
        mciRet.ConcatenateTextValueToPrevText = True
        mciRet.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mciRet.SyntaxPosition = nextSyntaxPos
        ReDim Preserve mciCollectionRet.Item(_index)
        mciCollectionRet.Item(_index) = mciRet

        mciRet = InitializeMyCommandItem()
        _index = _index + 1
        nextSyntaxPos = nextSyntaxPos + 1
        mciRet.Index = _index
        'Item /name:"text" - Optional. Specifying this parameter changes the name of the image group.
        mciRet.DisplayName = "New image group name"
        mciRet.Switch = "/name:"
        mciRet.InputControlType = InputControlTypeEnum.TextBox
        mciRet.AutoQuote = True
        mciRet.ConcatenateTextValueToPrevText = True
        mciRet.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mciRet.SyntaxPosition = nextSyntaxPos
        ReDim Preserve mciCollectionRet.Item(_index)
        mciCollectionRet.Item(_index) = mciRet

        mciRet = InitializeMyCommandItem()
        _index = _index + 1
        nextSyntaxPos = nextSyntaxPos + 1
        mciRet.Index = _index
        'Item /security:"SDDL string" - Optional. Represents the permissions for the object.
        mciRet.DisplayName = "Security Descriptor string (SDDL)"
        mciRet.Switch = "/security:"
        mciRet.InputControlType = InputControlTypeEnum.TextBox
        mciRet.AutoQuote = True
        mciRet.ConcatenateTextValueToPrevText = True
        mciRet.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        mciRet.SyntaxPosition = nextSyntaxPos
        ReDim Preserve mciCollectionRet.Item(_index)
        mciCollectionRet.Item(_index) = mciRet

        'Help item /?
        Dim mciRet2 As New MyCommandItem
        ' The help entry is made with New rather than InitializeMyCommandItem, so only the fields
        ' set here are assigned; it takes the position after the last text switch (13 in the
        ' example).
        _index = _index + 1
        nextSyntaxPos = nextSyntaxPos + 1
        mciRet2.Index = _index
        mciRet2.DisplayName = "Help"
        mciRet2.Switch = "/?"
        mciRet2.ExecuteOnDBLClick = True
        mciRet2.PermanentBgColor = globalHelpItemBackgroundColoR_
        mciRet2.IsHelpItem = True
        mciRet2.SyntaxPosition = nextSyntaxPos
        ReDim Preserve mciCollectionRet.Item(_index)
        mciCollectionRet.Item(_index) = mciRet2

        ' Count is one more than the last zero-based index, so with seven entries stored in slots
        ' 0 to 6 it becomes 7.
        mciCollectionRet.Count = _index + 1
        Return mciCollectionRet
    End Function


End Module
