Option Explicit On
Module NLTest_DBFlag
    ''' <summary>
    ''' Leaf collection with the server switch at position 2 and the required hex flags at position
    ''' 3. Count ends at 2.
    ''' </summary>
    Public Function InitializeNLTestDBFlagData() As MyCommandItemCollection
        ' Set on the implicit return variable; the caller receives this collection with both
        ' items.
        InitializeNLTestDBFlagData.ExtractDataOfSelectedItemOnly = False
        InitializeNLTestDBFlagData.IsEndOfBranch = True
        ' -1 is outside the 0-based slots, so no item starts out selected.
        InitializeNLTestDBFlagData.CurrentlySelectedItemIndex = -1 'clear
        '-----------------------------------------------------------------------------------------------------------------------------------------
        Dim jCounter As New MyCommandItem
        ' Begins at -1 so the first item takes slot 0; after the second item it is 1, and Count
        ' becomes 2.
        Dim iCounter As Integer = -1
        ' Each item adds 1 first, giving positions 2 and 3.
        Dim iSyntaxPosition = 1
        'shared switch nltest <> /server: 
        iCounter = iCounter + 1
        iSyntaxPosition = iSyntaxPosition + 1
        ' Grows the array to one slot, preserving nothing yet, before the shared item is stored.
        ReDim Preserve InitializeNLTestDBFlagData.Item(iCounter)
        '   shared swtch    nltest  <> /server: 
        InitializeNLTestDBFlagData.Item(iCounter) = _NLTest_server_Shared_Switch.InitializeNLTestServerSharedSwitchData
        ' The shared item's Index and SyntaxPosition are overwritten to fit this collection.
        InitializeNLTestDBFlagData.Item(iCounter).Index = iCounter
        InitializeNLTestDBFlagData.Item(iCounter).SyntaxPosition = iSyntaxPosition
        '-----------------------------------------------------------------------------------------------------------------------------------------
        ' <HexVal>
        jCounter = InitializeMyCommandItem()
        iCounter = iCounter + 1
        iSyntaxPosition = iSyntaxPosition + 1
        ' Index 1 matches the array slot used below.
        jCounter.Index = iCounter
        jCounter.DisplayName = "Hex Flags"
        jCounter.Switch = "/dbflag:"
        ' The only required entry here; the shared server switch is not marked required.
        jCounter.IsRequired = True
        jCounter.InputControlType = Declarations.InputControlTypeEnum.TextBox
        jCounter.AutoQuote = True
        jCounter.ConcatenateTextValueToPrevText = True
        jCounter.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        jCounter.SyntaxPosition = iSyntaxPosition
        ' Grows the array to two slots, keeping the server item at slot 0, before the flags item
        ' is stored at slot 1.
        ReDim Preserve InitializeNLTestDBFlagData.Item(iCounter)
        InitializeNLTestDBFlagData.Item(iCounter) = jCounter
        '-----------------------------------------------------------------------------------------------------------------------------------------
        InitializeNLTestDBFlagData.Count = iCounter + 1
    End Function
End Module
