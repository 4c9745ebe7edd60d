''' <summary>
''' Builds the leaf collection for netsh NAP client set tracing: a state combo, a level combo and a
''' help item, each given the next index and the next syntax position (6, 7, 8) after this level's
''' base of 5. The collection is marked end of branch and takes data from all its items rather than
''' only the selected one. The state combo reuses the shared enableDisableCombo_ list, while the
''' level combo builds its own three choices through IncrementComboIndex, whose counter is reset
''' before use.
''' </summary>
Module NAP_Client_Set_Tracing
    '****************************************************
    'PURPOSE: INITIALIZE NETSH NAP CLIENT SET TRACING DATA...
    '****************************************************
    Function InitializeNetshNAPClientSetTracingData() As MyCommandItemCollection
        ' False so that every field here, not only a selected one, feeds the command;
        ' IsEndOfBranch marks this as a leaf with no sub-collections.
        InitializeNetshNAPClientSetTracingData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshNAPClientSetTracingData.IsEndOfBranch = True
        InitializeNetshNAPClientSetTracingData.CurrentlySelectedItemIndex = -1    'initialize
        '---
        Dim tmpItm As New MyCommandItem
        '---
        Dim itmIDX As Integer
        Dim sPos As Integer     'syntax position...
        '---
        itmIDX = -1     'This Variable's Initial Value Must Be Equal To -1 or Last Item Index, then always PLUS ONE
        ' Incremented before each item, so the first field gets 6, right after the parent keyword
        ' at 5.
        sPos = 5    'Syntax Position [General Syntax Meaning]
        'SYNTAX => set tracing {state={enable(default)|disable} level={basic(default)|advanced|verbose} 
        '---
        tmpItm = InitializeMyCommandItem()
        itmIDX = itmIDX + 1       'increment by 1...
        sPos = sPos + 1     'increment syntax position by 1...
        ' Index must match the slot this item is stored in by the ReDim below.
        tmpItm.Index = itmIDX     'IMPORTANT!!!
        tmpItm.DisplayName = "State"
        tmpItm.Switch = "state="
        tmpItm.InputControlType = InputControlTypeEnum.ComboBox
        ' Shares the enableDisableCombo_ list instead of building its own choices; state is not
        ' set as required here.
        tmpItm.ComboBoxItems = enableDisableCombo_
        tmpItm.ConcatenateTextValueToPrevText = True
        tmpItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_     '(bgColor)
        tmpItm.SyntaxPosition = sPos
        ReDim Preserve InitializeNetshNAPClientSetTracingData.Item(itmIDX)
        InitializeNetshNAPClientSetTracingData.Item(itmIDX) = tmpItm    'IMPORTANT!!!
        '---
        tmpItm = InitializeMyCommandItem()
        itmIDX = itmIDX + 1       'increment by 1...
        sPos = sPos + 1     'increment syntax position by 1...
        tmpItm.Index = itmIDX     'IMPORTANT!!!
        tmpItm.DisplayName = "Tracing Log File Level Of Detail" 'level
        tmpItm.Switch = "level="
        tmpItm.InputControlType = InputControlTypeEnum.ComboBox
        tmpItm.IsRequired = True
        ' Sizes the combo list to exactly three entries and sets Count to match; both must change
        ' if a choice is added.
        ReDim tmpItm.ComboBoxItems.Item(0 To 2)
        tmpItm.ComboBoxItems.Count = 3
        ' The counter behind IncrementComboIndex is reset here, before the six calls below fill
        ' the three entries (0 to 2) as DisplayName and Switch pairs.
        IncrementComboIndex(True, True)   'reset index...
        ' Each DisplayName is the text the list shows, and the paired Switch is the short keyword
        ' basic, advanced or verbose.
        tmpItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Basic tracing detail. (Default)"
        tmpItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "basic"
        tmpItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Advanced tracing detail."
        tmpItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "advanced"
        tmpItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Verbose tracing detail."
        tmpItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "verbose"
        '--------------------------------------------------------
        tmpItm.ConcatenateTextValueToPrevText = True
        tmpItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_     '(bgColor)
        tmpItm.SyntaxPosition = sPos
        ReDim Preserve InitializeNetshNAPClientSetTracingData.Item(itmIDX)
        InitializeNetshNAPClientSetTracingData.Item(itmIDX) = tmpItm    'IMPORTANT!!!
        '---
        Dim hlpItm As New MyCommandItem
        itmIDX = itmIDX + 1       'increment by 1...
        ' The help item comes last at position 8. It is built with New rather than
        ' InitializeMyCommandItem, so only the fields set here differ from the type's defaults.
        sPos = sPos + 1     'increment syntax position by 1...
        ' itmIDX is 2 here, so the Count line below gives 3 items.
        hlpItm.Index = itmIDX     'IMPORTANT!!!
        hlpItm.DisplayName = "Help"
        hlpItm.Switch = "?"
        hlpItm.ExecuteOnDBLClick = True
        hlpItm.PermanentBgColor = globalHelpItemBackgroundColoR_     '(bgColor)
        hlpItm.IsHelpItem = True
        hlpItm.SyntaxPosition = sPos
        ReDim Preserve InitializeNetshNAPClientSetTracingData.Item(itmIDX)
        InitializeNetshNAPClientSetTracingData.Item(itmIDX) = hlpItm    'IMPORTANT!!!
        '---
        '****************************************************
        InitializeNetshNAPClientSetTracingData.Count = itmIDX + 1     'Don't forget!
    End Function


End Module
