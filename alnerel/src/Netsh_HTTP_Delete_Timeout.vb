''' <summary>
''' Builds the leaf parameter list for deleting a global HTTP service timeout: a required timeout
''' type chosen from two values, then a help entry. Unlike the add form it has no value parameter.
''' It is marked as the end of its branch.
''' </summary>
Module Netsh_HTTP_Delete_Timeout
    Public Function InitializeNetshHTTPDeleteTimeoutData() As MyCommandItemCollection
        Dim CommandItemCollection As New MyCommandItemCollection
        Dim card As New MyCommandItem
        With CommandItemCollection

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim index As Integer = -1
            ' Raised by one from 4 just before each item, so timeouttype= takes position 5 and
            ' help takes 6.
            Dim syntaxPosition As Integer = 4

            card = InitializeMyCommandItem()
            index += 1 : syntaxPosition += 1
            With card
                .Index = index
                .DisplayName = "Timeout Type"
                .Switch = "timeouttype="
                .InputControlType = InputControlTypeEnum.ComboBox

                .IsRequired = True
                ' Two slots and Count 2. Each DisplayName and Switch write gets its slot from
                ' IncrementComboIndex, so reordering these lines moves values between slots.
                .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
                .ComboBoxItems.Count = 2
                IncrementComboIndex(True, True)
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Idle connection timeout"
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "idleconnectiontimeout"
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Header wait timeout"
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "headerwaittimeout"

                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition

            End With
            ReDim Preserve .Item(index)
            .Item(index) = card


            Dim HelpItem As New MyCommandItem
            index += 1 : syntaxPosition += 1
            With HelpItem
                .Index = index
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = syntaxPosition

            End With
            ReDim Preserve .Item(index)
            .Item(index) = HelpItem


            ' Two items leave index at 1, so Count is 2.
            .Count = index + 1

            Return CommandItemCollection

        End With
    End Function

End Module
