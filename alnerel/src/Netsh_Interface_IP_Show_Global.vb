Option Explicit On
Option Strict On

''' <summary>
''' Builds the global-settings option list as a MyCommandItemCollection holding a store choice
''' followed by a help entry. A running index and syntax position advance together for each entry,
''' and each entry is appended through ReDim Preserve. Count is set from the final index just before
''' the collection is returned.
''' </summary>
Module Netsh_Interface_IP_Show_Global
    ''' <summary>
    ''' Builds the global-settings options. There is only a store choice and help, at syntax
    ''' positions 6 and 7.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPShowGlobalData() As MyCommandItemCollection
        Dim tmpMyCommandItemCollection As New MyCommandItemCollection
        tmpMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False

        ' The collection is flagged as a branch end, and its selection starts at -1, one below the
        ' first index given out.
        tmpMyCommandItemCollection.IsEndOfBranch = True
        tmpMyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tmpMyCommandItem As New MyCommandItem
        ' Index -1 and position 5 become 0 and 6 on the first increment, and the store option
        ' takes those values.
        Dim tmpMyCommandItemIndex As Integer = -1
        Dim tmpSyntaxPosition As Integer = 5

        tmpMyCommandItem = InitializeMyCommandItem()
        tmpMyCommandItemIndex += 1
        tmpSyntaxPosition += 1
        tmpMyCommandItem.Index = tmpMyCommandItemIndex
        tmpMyCommandItem.DisplayName = "Store"
        tmpMyCommandItem.Switch = "store="
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Slots 0 and 1 with Count 2, and the "active" default comes first.
        ReDim tmpMyCommandItem.ComboBoxItems.Item(1)
        tmpMyCommandItem.ComboBoxItems.Count = 2
        ' The call with True comes before the fills. The four calls with False that follow each
        ' return the slot for one write, so the order of these lines decides which slot gets which
        ' value.
        IncrementComboIndex(True, True)
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Show information in the stack (default)"
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Show persistent information"
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"
        tmpMyCommandItem.ConcatenateTextValueToPrevText = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = tmpSyntaxPosition
        ' Preserve keeps earlier entries as the array grows by one.
        ReDim Preserve tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex)
        tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex) = tmpMyCommandItem

        ' Made with New, not InitializeMyCommandItem, so only the fields set here apply.
        Dim tmpHelpMyCommandItem As New MyCommandItem

        ' Help becomes index 1 at syntax position 7.
        tmpMyCommandItemIndex += 1
        tmpSyntaxPosition += 1
        tmpHelpMyCommandItem.Index = tmpMyCommandItemIndex
        tmpHelpMyCommandItem.DisplayName = "Help"
        tmpHelpMyCommandItem.Switch = "/?"
        tmpHelpMyCommandItem.ExecuteOnDBLClick = True
        tmpHelpMyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        tmpHelpMyCommandItem.IsHelpItem = True
        tmpHelpMyCommandItem.SyntaxPosition = tmpSyntaxPosition
        ReDim Preserve tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex)
        tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex) = tmpHelpMyCommandItem
        ' Last index 1 plus one gives Count 2.
        tmpMyCommandItemCollection.Count = tmpMyCommandItemIndex + 1
        ' Assigning to the function name sets what the caller receives.
        InitializeNetshInterfaceIPShowGlobalData = tmpMyCommandItemCollection
    End Function

End Module
