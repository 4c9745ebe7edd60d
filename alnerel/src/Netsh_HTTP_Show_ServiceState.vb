''' <summary>
''' Builds the end-of-branch prompt for the HTTP service-state snapshot: two combo-backed
''' parameters, view= and verbose=, followed by a help item. Each parameter starts from
''' InitializeMyCommandItem and takes the next index and syntax position. Its combo array is then
''' sized to its option count, and the item is stored in a newly grown slot. Syntax positions run 5,
''' 6 and 7 for view, verbose and help.
''' </summary>
Module Netsh_HTTP_Show_ServiceState
  
  Public Function InitializeNetshHTTPShowServiceStateData() As MyCommandItemCollection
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
    mi.DisplayName = "View"
    mi.Switch = "view="
    mi.InputControlType = InputControlTypeEnum.TextAndComboBox
    ' The combo array is sized 0 To 1 and Count is set to 2, matching the two DisplayName/Switch
    ' pairs written below. Adding an option means widening both the array and Count.
    ReDim mi.ComboBoxItems.Item(0 To 1)
    mi.ComboBoxItems.Count = 2
    ' The (True, True) call comes before any pair is written, and each slot index below comes from
    ' a (False, True) call. The same sequence repeats for every combo-backed item in these files.
    IncrementComboIndex(True, True)
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Server session"
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "session"
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Request queues"
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "requestq"
    mi.ConcatenateTextValueToPrevText = True
    mi.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    mi.SyntaxPosition = synPos
    ReDim Preserve mci.Item(i)
    mci.Item(i) = mi
    
    'Verbose Output
    mi = InitializeMyCommandItem()
    i += 1
    synPos += 1
    mi.Index = i
    mi.DisplayName = "Verbose Output"
    mi.Switch = "verbose="
    mi.InputControlType = InputControlTypeEnum.TextAndComboBox
    ReDim mi.ComboBoxItems.Item(0 To 1)
    mi.ComboBoxItems.Count = 2
    IncrementComboIndex(True, True)
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Display all available information."
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "yes"
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Display only summary information (default)."
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "no"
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
    ' Three items leave i at 2, so Count is 3.
    mci.Count = i + 1
    Return mci
  End Function
End Module
