' Builds the end-of-branch argument list for querying a transaction. It has a Files/All combo box,
' a required GUID text box and a Help entry, in that order. Each syntax position is taken from a
' local counter that starts at globalNextSyntaxPosition_. For example, a global of 3 gives
' positions 4, 5 and 6. The combo entries take their indexes from IncrementComboIndex, so the
' order of those calls matters.
Imports ComponentBusinessLogic
Module FSUtil_Transaction_Query
    Public Function InitializeFSUtilTransactionQueryData() As MyCommandItemCollection
        Dim myMyCommandItemCollection As New MyCommandItemCollection
        With myMyCommandItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim myMyCommandItem As New MyCommandItem
            Dim i As Integer = -1
            Dim syntaxPosition As Integer = globalNextSyntaxPosition_
            myMyCommandItem = InitializeMyCommandItem()
            i += 1
            syntaxPosition += 1
            myMyCommandItem.Index = i
            myMyCommandItem.DisplayName = "Files / all"
            ' This combo is not marked IsRequired, unlike the GUID below it, and no Switch is
            ' assigned to it.
            myMyCommandItem.InputControlType = InputControlTypeEnum.ComboBox
            myMyCommandItem.AutoQuote = True
            ' This call with (True, True) is made before either entry is added. Each
            ' SetComboBoxData call then receives the value of IncrementComboIndex(False, False),
            ' so the order of these lines decides which index each entry gets.
            IncrementComboIndex(True, True)
            SetComboBoxData(myMyCommandItem.ComboBoxItems, "Files", "files", IncrementComboIndex(False, False))
            SetComboBoxData(myMyCommandItem.ComboBoxItems, "All", "all", IncrementComboIndex(False, False))
            ' ForceTextValueColorToSwitchColor is set on this combo only.
            myMyCommandItem.ForceTextValueColorToSwitchColor = True
            myMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myMyCommandItem.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(i)
            .Item(i) = myMyCommandItem

            ' The same variable is reassigned from InitializeMyCommandItem before the GUID fields
            ' are written. The combo item already stored in Item(0) is not touched again.
            myMyCommandItem = InitializeMyCommandItem()
            i += 1
            syntaxPosition += 1
            myMyCommandItem.Index = i
            myMyCommandItem.DisplayName = "GUID"
            myMyCommandItem.Switch = ""
            myMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
            myMyCommandItem.IsRequired = True
            myMyCommandItem.AutoQuote = True
            myMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myMyCommandItem.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(i)
            .Item(i) = myMyCommandItem

            Dim myMyCommandItem3 As New MyCommandItem
            i += 1
            syntaxPosition += 1
            myMyCommandItem3.Index = i
            myMyCommandItem3.DisplayName = "Help"
            myMyCommandItem3.Switch = ""
            myMyCommandItem3.ExecuteOnDBLClick = True
            myMyCommandItem3.PermanentBgColor = globalHelpItemBackgroundColoR_
            myMyCommandItem3.IsHelpItem = True
            myMyCommandItem3.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(i)
            .Item(i) = myMyCommandItem3
            ' Three entries leave i at 2, giving a Count of 3.
            .Count = i + 1
        End With
        Return myMyCommandItemCollection
    End Function
End Module
