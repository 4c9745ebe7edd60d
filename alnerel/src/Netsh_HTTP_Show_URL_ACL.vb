''' <summary>
''' Builds the end-of-branch prompt for showing URL namespace reservations: one text box for the
''' url= value at syntax position 5, concatenated to the preceding text, followed by a help item at
''' position 6 with the switch "/?".
''' </summary>
Module Netsh_HTTP_Show_URL_ACL
  Public Function InitializeNetshHTTPShowURL_ACLData() As MyCommandItemCollection
    Dim mci As New MyCommandItemCollection
    mci.ExtractDataOfSelectedItemOnly = False
    mci.IsEndOfBranch = True
    mci.CurrentlySelectedItemIndex = -1

    Dim mi As New MyCommandItem
    Dim i As Integer = -1
    Dim synPos As Integer = 4
    mi = InitializeMyCommandItem()
    i += 1
    synPos += 1
    mi.Index = i
    mi.DisplayName = "Fully Qualified URL"
    mi.Switch = "url="
    mi.InputControlType = InputControlTypeEnum.TextBox
    mi.ConcatenateTextValueToPrevText = True
    mi.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    mi.SyntaxPosition = synPos
    ReDim Preserve mci.Item(i)
    mci.Item(i) = mi

    'help item
    Dim hempty As New MyCommandItem
    i += 1
    synPos += 1
    hempty.Index = i
    hempty.DisplayName = "Help"
    hempty.Switch = "/?"
    hempty.ExecuteOnDBLClick = True
    hempty.PermanentBgColor = globalHelpItemBackgroundColoR_
    hempty.IsHelpItem = True
    hempty.SyntaxPosition = synPos
    ReDim Preserve mci.Item(i)
    mci.Item(i) = hempty

    ' Two items leave i at 1, so Count is 2.
    mci.Count = i + 1
    Return mci
  End Function
End Module
