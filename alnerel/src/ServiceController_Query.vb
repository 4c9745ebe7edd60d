' Builds the item list for the query form of the SC command: a server name, a service name, and
' five switch items (type=, state=, bufsize=, ri=, group=), three of them combo boxes. Each item
' is made by InitializeMyCommandItem, given the next array index and the next syntax position,
' then appended to the collection's Item array. Syntax positions count up from the shared
' globalNextSyntaxPosition_, which the function lowers by two on every call and never raises
' again. Count is set from the last index once every item is in place, just before the collection
' is returned.
Imports System.IO
Imports System.ComponentModel
Imports System.Drawing

Module ServiceController_Query
    ''' <summary>
    ''' Returns a new collection on each call; the only state it changes outside itself is the
    ''' global syntax position and the combo index counter.
    ''' </summary>
    Function InitializeServiceControllerQueryData() As MyCommandItemCollection
        Dim tempMyCommandItemCollection As MyCommandItemCollection = New MyCommandItemCollection

        tempMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        tempMyCommandItemCollection.IsEndOfBranch = True   '...In other words, a "leaf" (e.g. cannot spring tenure into another branch)
        tempMyCommandItemCollection.CurrentlySelectedItemIndex = -1     '  No item has been selected between applications startups

        Dim tempMyCommandItem As MyCommandItem = New MyCommandItem        '  ...Create a temporary  MyCommandItem variable that will shortly be 
        '  copied to one of the MyCommandItem variables in 
        '  '...'CommandItemCollection.Item() array of MyCommandItem variables.
        Dim tempCmdItemIndex As Integer = -1            '  ...Initialize variable to specify the Index property,
        '  and thus the array position, of the item being collected

        globalNextSyntaxPosition_ -= 2 '...For "SC" 

        ' Positions are counted up from the lowered global value G. Server name gets G+1, service
        ' name G+3, type G+4 and so on up to group at G+8; if G were 10, group would sit at 18.
        Dim iSyntaxPosition As Integer = globalNextSyntaxPosition_
        tempMyCommandItem = InitializeMyCommandItem()     '  REQUIRED
        tempCmdItemIndex += 1
        iSyntaxPosition += 1

        tempMyCommandItem.Index = tempCmdItemIndex
        tempMyCommandItem.DisplayName = "Server Name"
        ' 57 for server name and 58 for service name are the same group numbers every SC module in
        ' this document gives those two items.
        tempMyCommandItem.SharedValuesGroupIndex = 57
        tempMyCommandItem.InputControlType = InputControlTypeEnum.TextBox   'Use TextBox for string data entry
        tempMyCommandItem.AutoQuote = True      ' server name
        ' Server name takes the group 2 colour, while every other item here takes group 1.
        tempMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_  ' REQUIRED!        
        tempMyCommandItem.SyntaxPosition = iSyntaxPosition
        With tempMyCommandItemCollection
            ' Grows the array by one and keeps the earlier items, so each item's Index always
            ' equals its slot in Item().
            ReDim Preserve .Item(tempCmdItemIndex)
            .Item(tempCmdItemIndex) = tempMyCommandItem
        End With



        iSyntaxPosition += 1
        tempMyCommandItem = InitializeMyCommandItem()     '  REQUIRED
        tempCmdItemIndex += 1
        iSyntaxPosition += 1

        tempMyCommandItem.Index = tempCmdItemIndex
        tempMyCommandItem.DisplayName = "service name"
        tempMyCommandItem.SharedValuesGroupIndex = 58
        tempMyCommandItem.InputControlType = InputControlTypeEnum.TextBox   'Use TextBox for string data entry
        tempMyCommandItem.AutoQuote = True      ' service name
        tempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_  ' REQUIRED!        
        tempMyCommandItem.SyntaxPosition = iSyntaxPosition
        With tempMyCommandItemCollection
            ReDim Preserve .Item(tempCmdItemIndex)
            .Item(tempCmdItemIndex) = tempMyCommandItem
        End With

        tempMyCommandItem = InitializeMyCommandItem()     '  REQUIRED
        tempCmdItemIndex += 1
        iSyntaxPosition += 1
        tempMyCommandItem.Index = tempCmdItemIndex
        tempMyCommandItem.DisplayName = "Type of services to enumerate"
        tempMyCommandItem.Switch = "type="
        ' The five switch items all carry this same policy string, so an edit to one usually
        ' belongs in all five.
        tempMyCommandItem.DependencyPolicies = "service name^24~0"     ' REQUIRED to set DependencyPolicies array value
        tempMyCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        tempMyCommandItem.AutoQuote = True
        ' Resets the combo counter before the first entry, so this combo's entries are numbered
        ' from the start instead of continuing from an earlier combo.
        IncrementComboIndex(True, True)  '  ItemsListComboIndex Initialized to -1
        ' Each entry pairs the shown label with a value; only the label carries the "( default)"
        ' note, as in the next line, where the value is the bare word.
        SetComboBoxData(tempMyCommandItem.ComboBoxItems, "driver", "driver", IncrementComboIndex(False, False))
        SetComboBoxData(tempMyCommandItem.ComboBoxItems, "service ( default)", "service", IncrementComboIndex(False, False))
        SetComboBoxData(tempMyCommandItem.ComboBoxItems, "all", "all", IncrementComboIndex(False, False))
        tempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_  ' REQUIRED!        
        tempMyCommandItem.SyntaxPosition = iSyntaxPosition
        With tempMyCommandItemCollection
            ReDim Preserve .Item(tempCmdItemIndex)
            .Item(tempCmdItemIndex) = tempMyCommandItem
        End With


        tempMyCommandItem = InitializeMyCommandItem()     '  REQUIRED
        tempCmdItemIndex += 1
        iSyntaxPosition += 1
        tempMyCommandItem.Index = tempCmdItemIndex
        tempMyCommandItem.DisplayName = "State of services to enumerate"
        tempMyCommandItem.Switch = "state="
        tempMyCommandItem.DependencyPolicies = "service name^24~0"     ' REQUIRED to set DependencyPolicies array value
        tempMyCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        tempMyCommandItem.AutoQuote = True
        ' Same reset as for the type combo; without it the state entries would continue the type
        ' combo's numbering.
        IncrementComboIndex(True, True)  '  ItemsListComboIndex Initialized to -1
        SetComboBoxData(tempMyCommandItem.ComboBoxItems, "active ( default)", "active", IncrementComboIndex(False, False))
        SetComboBoxData(tempMyCommandItem.ComboBoxItems, "inactive", "inactive", IncrementComboIndex(False, False))
        SetComboBoxData(tempMyCommandItem.ComboBoxItems, "all", "all", IncrementComboIndex(False, False))
        tempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_  ' REQUIRED!        
        tempMyCommandItem.SyntaxPosition = iSyntaxPosition
        With tempMyCommandItemCollection
            ReDim Preserve .Item(tempCmdItemIndex)
            .Item(tempCmdItemIndex) = tempMyCommandItem
        End With


        tempMyCommandItem = InitializeMyCommandItem()     '  REQUIRED
        tempCmdItemIndex += 1
        iSyntaxPosition += 1
        tempMyCommandItem.Index = tempCmdItemIndex
        tempMyCommandItem.DisplayName = "enumeration buffer size (bytes)"
        ' Free-text switch; nothing here checks that the entry is numeric.
        tempMyCommandItem.Switch = "bufsize="
        tempMyCommandItem.DependencyPolicies = "service name^24~0"     ' REQUIRED to set DependencyPolicies array value
        tempMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tempMyCommandItem.AutoQuote = True
        tempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_  ' REQUIRED!        
        tempMyCommandItem.SyntaxPosition = iSyntaxPosition
        With tempMyCommandItemCollection
            ReDim Preserve .Item(tempCmdItemIndex)
            .Item(tempCmdItemIndex) = tempMyCommandItem
        End With


        tempMyCommandItem = InitializeMyCommandItem()     '  REQUIRED
        tempCmdItemIndex += 1
        iSyntaxPosition += 1
        tempMyCommandItem.Index = tempCmdItemIndex
        tempMyCommandItem.DisplayName = "resume index number at which to begin enumeration"
        tempMyCommandItem.Switch = "ri="
        tempMyCommandItem.DependencyPolicies = "service name^24~0"     ' REQUIRED to set DependencyPolicies array value
        tempMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tempMyCommandItem.AutoQuote = True
        tempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_  ' REQUIRED!        
        tempMyCommandItem.SyntaxPosition = iSyntaxPosition
        With tempMyCommandItemCollection
            ReDim Preserve .Item(tempCmdItemIndex)
            .Item(tempCmdItemIndex) = tempMyCommandItem
        End With


        tempMyCommandItem = InitializeMyCommandItem()     '  REQUIRED
        tempCmdItemIndex += 1
        iSyntaxPosition += 1
        tempMyCommandItem.Index = tempCmdItemIndex
        tempMyCommandItem.DisplayName = "Service group to enumerate"
        tempMyCommandItem.Switch = "group="
        tempMyCommandItem.DependencyPolicies = "service name^24~0"     ' REQUIRED to set DependencyPolicies array value
        tempMyCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        tempMyCommandItem.AutoQuote = True
        IncrementComboIndex(True, True)  '  ItemsListComboIndex Initialized to -1
        ' The single entry pairs "all groups" with an empty value, unlike every other combo entry
        ' in this file.
        SetComboBoxData(tempMyCommandItem.ComboBoxItems, "all groups", "", IncrementComboIndex(False, False))
        tempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_  ' REQUIRED!        
        tempMyCommandItem.SyntaxPosition = iSyntaxPosition
        With tempMyCommandItemCollection
            ReDim Preserve .Item(tempCmdItemIndex)
            .Item(tempCmdItemIndex) = tempMyCommandItem
        End With


        '  REQUIRED STATEMENTS

        tempMyCommandItemCollection.Count = tempCmdItemIndex + 1

        ' With seven items the last index is 6, so Count is 7 and matches the array length.
        Return tempMyCommandItemCollection
    End Function
End Module
