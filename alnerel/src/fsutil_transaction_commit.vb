' Builds the end-of-branch argument list for commands that take a single transaction GUID,
' followed by a Help entry. Positions are counted from the current globalNextSyntaxPosition_. The
' global itself is only read here, so it is left unchanged for the caller.
Imports ComponentBusinessLogic
Module FSUtil_Transaction_Commit
    Public Function InitializeFSUtilTransactionCommitData() As MyCommandItemCollection
        Dim myMyCommandItemCollection As New MyCommandItemCollection
        With myMyCommandItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim myMyCommandItem As New MyCommandItem
            Dim i As Integer = -1
            ' This local copy is the only thing advanced. With a global of 3, the GUID item gets 4
            ' and Help gets 5.
            Dim syntaxPosition As Integer = globalNextSyntaxPosition_
            ' The item declared with New just above is replaced by the return value of
            ' InitializeMyCommandItem before any field is set.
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
            ' The array grows by one slot before each store, so the slot at i always exists when
            ' it is assigned.
            ReDim Preserve .Item(i)
            .Item(i) = myMyCommandItem

            ' The Help item is built from a plain New instance, not from InitializeMyCommandItem.
            ' It is marked with IsHelpItem and the help background colour.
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
            ' Count is 2 here: the GUID item and Help.
            .Count = i + 1
        End With
        Return myMyCommandItemCollection
    End Function
End Module
