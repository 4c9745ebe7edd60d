''' <summary>
''' Builds the parameter list for the delete chimney port command: required Local Port and Remote
''' Port items followed by Help, returned as a MyCommandItemCollection. Each port item is a
''' text-and-combo field whose single preset fills a one-slot ComboBoxItems array sized by hand,
''' while the outer Item array grows by one slot per item with ReDim Preserve. Count is set only
''' after Help is stored.
''' </summary>
Module Interface_TCP_Delete_ChimneyPort
    ''' <summary>
    ''' Parameter list for deleting a chimney port entry: Local Port, Remote Port and Help. There is
    ''' no State, so positions run 6 to 8.
    ''' </summary>
    Function InitializeNetshInterfaceTCPDeleteChimneyPortData() As MyCommandItemCollection
        InitializeNetshInterfaceTCPDeleteChimneyPortData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshInterfaceTCPDeleteChimneyPortData.IsEndOfBranch = True
        InitializeNetshInterfaceTCPDeleteChimneyPortData.CurrentlySelectedItemIndex = -1
        Dim anItem As New MyCommandItem
        Dim itmIdx As Integer = -1
        Dim syntaxPos As Integer = 5
        '------------------------------------------------------
        anItem = InitializeMyCommandItem()
        ' Local Port gets index 0 and position 6, Remote Port 1 and 7, Help 2 and 8.
        itmIdx = itmIdx + 1: syntaxPos = syntaxPos + 1
        anItem.Index = itmIdx
        anItem.DisplayName = "Local Port"
        anItem.Switch = "localport="
        anItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        
        anItem.IsRequired = True
        ' One slot and Count 1 match the single pair below. The only preset is *, written as
        ' localport=*.
        ReDim anItem.ComboBoxItems.Item(0) : anItem.ComboBoxItems.Count = 1
        ' This first call's result is discarded. The two (False, True) calls that follow index
        ' DisplayName and Switch, and with only slot 0 allocated both must return 0, or the
        ' assignments fall outside the array.
        IncrementComboIndex(True, True)
        anItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "All Ports"
        anItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "*"
        anItem.ConcatenateTextValueToPrevText = True
        anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        anItem.SyntaxPosition = syntaxPos
        ReDim Preserve InitializeNetshInterfaceTCPDeleteChimneyPortData.Item(itmIdx)
        InitializeNetshInterfaceTCPDeleteChimneyPortData.Item(itmIdx) = anItem
        '------------------------------------------------------
        anItem = InitializeMyCommandItem()
        ' The remote item repeats every Local Port step, differing only in DisplayName and Switch.
        itmIdx = itmIdx + 1: syntaxPos = syntaxPos + 1
        anItem.Index = itmIdx
        anItem.DisplayName = "Remote Port"
        anItem.Switch = "remoteport="
        anItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        anItem.IsRequired = True
        ' Same shape for the remote side, giving remoteport=*. Adding a preset means raising the
        ' ReDim bound and Count together.
        ReDim anItem.ComboBoxItems.Item(0) : anItem.ComboBoxItems.Count = 1
        IncrementComboIndex(True, True)
        anItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "All Ports"
        anItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "*"
        anItem.ConcatenateTextValueToPrevText = True
        anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        anItem.SyntaxPosition = syntaxPos
        ReDim Preserve InitializeNetshInterfaceTCPDeleteChimneyPortData.Item(itmIdx)
        InitializeNetshInterfaceTCPDeleteChimneyPortData.Item(itmIdx) = anItem
        '==============================================================
        Dim helpItm As New MyCommandItem
        ' Help uses New rather than InitializeMyCommandItem, so only the fields set below differ
        ' from a fresh MyCommandItem.
        itmIdx = itmIdx + 1: syntaxPos = syntaxPos + 1
        helpItm.Index = itmIdx
        helpItm.DisplayName = "Help"
        helpItm.Switch = "?"
        helpItm.ExecuteOnDBLClick = True
        helpItm.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItm.IsHelpItem = True
        helpItm.SyntaxPosition = syntaxPos
        ' With Help in slot 2 the array holds three items, and Count below becomes 3.
        ReDim Preserve InitializeNetshInterfaceTCPDeleteChimneyPortData.Item(itmIdx)
        InitializeNetshInterfaceTCPDeleteChimneyPortData.Item(itmIdx) = helpItm
        '=========================================================================
        InitializeNetshInterfaceTCPDeleteChimneyPortData.Count = itmIdx + 1
    End Function
End Module
