''' <summary>
''' Builds the leaf parameter list for adding a global HTTP service timeout: a required timeout type
''' chosen from two values, a required free-text value, and a trailing help entry. Items are
''' appended one at a time, each at the next index and the next syntax position. The collection is
''' flagged as the end of its branch.
''' </summary>
Module Netsh_HTTP_Add_Timeout
    Public Function InitializeNetshHTTPAddTimeoutData() As MyCommandItemCollection
        Dim CommandItemCollection As New MyCommandItemCollection
        Dim card As New MyCommandItem
        With CommandItemCollection

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim index As Integer = -1
            ' Starts at the 4 that the parent menu uses and is raised before each item, so
            ' timeouttype= lands at 5, value= at 6 and help at 7.
            Dim syntaxPosition As Integer = 4

            card = InitializeMyCommandItem()
            index += 1 : syntaxPosition += 1
            With card
                .Index = index
                .DisplayName = "Timeout Type"
                .Switch = "timeouttype="
                .InputControlType = InputControlTypeEnum.ComboBox

                .IsRequired = True
                ' The array has upper bound 1, which gives two slots, and Count is set to 2 to
                ' match. Each DisplayName and Switch write below takes its slot from a call to
                ' IncrementComboIndex, so the order of these lines decides where each value lands.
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


            card = InitializeMyCommandItem()
            index += 1 : syntaxPosition += 1
            With card
                .Index = index
                .DisplayName = "Value"
                .Switch = "value="
                .InputControlType = InputControlTypeEnum.TextBox

                .IsRequired = True

                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition

            End With
            ReDim Preserve .Item(index)
            .Item(index) = card


            ' Help is built with New rather than InitializeMyCommandItem. It is appended after
            ' both parameters, so it takes index 2, and Count ends at 3.
            Dim HelpItem As New MyCommandItem
            index += 1 : syntaxPosition += 1
            With HelpItem
                .Index = index
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = syntaxPosition

            End With
            ReDim Preserve .Item(index)
            .Item(index) = HelpItem


            .Count = index + 1

            Return CommandItemCollection

        End With
    End Function

End Module
