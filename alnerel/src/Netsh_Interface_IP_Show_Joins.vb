Option Explicit On
Option Strict On

''' <summary>
''' Produces the multicast-join option list as a MyCommandItemCollection with an interface name, a
''' display level and a help entry, in that order. Index and syntax position climb together from 0
''' and 6. Each entry is appended by growing the array with ReDim Preserve, and Count is fixed from
''' the last index before the collection is returned. The interface-name and display-level entries
''' carry shared-values groups 43 and 44.
''' </summary>
Module Netsh_Interface_IP_Show_Joins
    ''' <summary>
    ''' Builds the multicast-join options: interface name, display level, then help, at syntax
    ''' positions 6, 7 and 8.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPShowJoinsData() As MyCommandItemCollection
        Dim tmpMyCommandItemCollection As New MyCommandItemCollection
        tmpMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False

        ' The collection is flagged as a branch end, with the selection starting at -1, one below
        ' the first index assigned here.
        tmpMyCommandItemCollection.IsEndOfBranch = True
        tmpMyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tmpMyCommandItem As New MyCommandItem
        ' After the first pair of increments, the interface name gets index 0 and position 6.
        Dim tmpMyCommandItemIndex As Integer = -1
        Dim tmpSyntaxPosition As Integer = 5

        tmpMyCommandItem = InitializeMyCommandItem()
        tmpMyCommandItemIndex += 1
        tmpSyntaxPosition += 1
        tmpMyCommandItem.Index = tmpMyCommandItemIndex
        tmpMyCommandItem.DisplayName = "Interface Name"
        tmpMyCommandItem.Switch = "interface="
        ' Group 43 is shared with the other interface-name items.
        tmpMyCommandItem.SharedValuesGroupIndex = 43
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.NicName
        ' Interface names can contain spaces, so the value is marked for quoting.
        tmpMyCommandItem.AutoQuote = True
        tmpMyCommandItem.ConcatenateTextValueToPrevText = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = tmpSyntaxPosition
        ReDim Preserve tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex)
        tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex) = tmpMyCommandItem

        ' Reassigning from InitializeMyCommandItem starts the second option, at index 1 and
        ' position 7, from fresh values rather than the interface entry's fields.
        tmpMyCommandItem = InitializeMyCommandItem()
        tmpMyCommandItemIndex += 1
        tmpSyntaxPosition += 1
        tmpMyCommandItem.Index = tmpMyCommandItemIndex
        tmpMyCommandItem.DisplayName = "Level Of Display"
        tmpMyCommandItem.Switch = "level="
        ' This is the same group 44 used by the display-level items in the destination-cache and
        ' interfaces builders, so a change here should be matched there.
        tmpMyCommandItem.SharedValuesGroupIndex = 44
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Slots 0 and 1 with Count 2 to match.
        ReDim tmpMyCommandItem.ComboBoxItems.Item(1)
        tmpMyCommandItem.ComboBoxItems.Count = 2
        ' The True call comes before any fill. Each of the four False calls below returns the slot
        ' for one write, so their order decides where each value lands.
        IncrementComboIndex(True, True)
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Display one line per interface."
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "normal"
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Display extra information on each interface."
        tmpMyCommandItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "verbose"
        tmpMyCommandItem.ConcatenateTextValueToPrevText = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = tmpSyntaxPosition
        ReDim Preserve tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex)
        tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex) = tmpMyCommandItem

        ' Made with New, not InitializeMyCommandItem, so only the fields set below apply.
        Dim tmpHelpMyCommandItem As New MyCommandItem

        ' Help takes index 2 and syntax position 8.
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
        ' Last index 2 plus one gives Count 3.
        tmpMyCommandItemCollection.Count = tmpMyCommandItemIndex + 1
        ' Assigning to the function name returns the collection.
        InitializeNetshInterfaceIPShowJoinsData = tmpMyCommandItemCollection
    End Function

End Module
