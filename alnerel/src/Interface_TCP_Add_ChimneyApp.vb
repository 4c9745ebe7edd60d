''' <summary>
''' Builds the parameter list for the Chimney app branch. It holds a required State chosen from
''' Enabled or Disabled, then a required application path picked through a file-open browse dialog
''' and auto-quoted, then Help. Each parameter starts as a fresh item from InitializeMyCommandItem,
''' takes the next index and syntax position, and is appended by growing the array. The list is
''' marked as the end of its branch and is not limited to the selected item's data.
''' </summary>
Module Interface_TCP_Add_ChimneyApp
    Function InitializeNetshInterfaceTCPAddChimneyAppData() As MyCommandItemCollection
        InitializeNetshInterfaceTCPAddChimneyAppData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshInterfaceTCPAddChimneyAppData.IsEndOfBranch = True
        InitializeNetshInterfaceTCPAddChimneyAppData.CurrentlySelectedItemIndex = -1
        Dim anItem As New MyCommandItem
        Dim itmIdx As Integer = -1
        ' Starts one below the first position because each item increments before use, so State
        ' gets 6, Application gets 7 and Help gets 8.
        Dim syntaxPos As Integer = 5
        
        '------------------------------------------------------
        anItem = InitializeMyCommandItem()
        itmIdx = itmIdx + 1: syntaxPos = syntaxPos + 1
        anItem.Index = itmIdx
        anItem.DisplayName = "State"
        anItem.Switch = "state="
        anItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        anItem.IsRequired = True
        ' Two slots, indices 0 and 1, with Count set to match. Every index IncrementComboIndex
        ' returns on the four lines below must fall within 0 to 1, or the array access throws.
        ReDim anItem.ComboBoxItems.Item(1) : anItem.ComboBoxItems.Count = 2
        ' Called once with True before the index calls, as in every combo block in these builders.
        IncrementComboIndex(True, True)
        anItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
        anItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
        anItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
        anItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
        anItem.ConcatenateTextValueToPrevText = True
        anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        anItem.SyntaxPosition = syntaxPos
        ReDim Preserve InitializeNetshInterfaceTCPAddChimneyAppData.Item(itmIdx)
        InitializeNetshInterfaceTCPAddChimneyAppData.Item(itmIdx) = anItem
        '------------------------------------------------------
        anItem = InitializeMyCommandItem()
        itmIdx = itmIdx + 1: syntaxPos = syntaxPos + 1
        anItem.Index = itmIdx
        anItem.DisplayName = "Application"
        anItem.Switch = "application="
        '----------------------------
        anItem.InputControlType = InputControlTypeEnum.TextBox
        anItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        '----------------------------
        anItem.IsRequired = True
        anItem.AutoQuote = True
        anItem.ConcatenateTextValueToPrevText = True
        anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        anItem.SyntaxPosition = syntaxPos
        
        ReDim Preserve InitializeNetshInterfaceTCPAddChimneyAppData.Item(itmIdx)
        InitializeNetshInterfaceTCPAddChimneyAppData.Item(itmIdx) = anItem
        '==============================================================
        Dim helpItm As New MyCommandItem
        itmIdx = itmIdx + 1: syntaxPos = syntaxPos + 1
        helpItm.Index = itmIdx
        helpItm.DisplayName = "Help"
        helpItm.Switch = "?"
        helpItm.ExecuteOnDBLClick = True
        helpItm.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItm.IsHelpItem = True
        helpItm.SyntaxPosition = syntaxPos
        ReDim Preserve InitializeNetshInterfaceTCPAddChimneyAppData.Item(itmIdx)
        InitializeNetshInterfaceTCPAddChimneyAppData.Item(itmIdx) = helpItm
        '=========================================================================
        InitializeNetshInterfaceTCPAddChimneyAppData.Count = itmIdx + 1
    End Function
 
End Module
