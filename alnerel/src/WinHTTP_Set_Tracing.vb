''' <summary>
''' Builds the parameter list for setting WinHTTP tracing: output, log level, format and state combo
''' boxes, trace file prefix and maximum size text boxes, and a trailing help item. The global
''' counter is advanced once, then each item takes the next position from a local copy, so the seven
''' items occupy seven consecutive positions. None of the six parameters is marked required. Most
''' combo boxes get their options through SetComboBoxData calls, while state takes its options from
''' the enabledDisabledCombo_ list.
''' </summary>
Module WinHTTP_Set_Tracing

Public Function InitializeNetshWinHTTPSetTracingData() As alnerel.MyCommandItemCollection
    With InitializeNetshWinHTTPSetTracingData
        .ExtractDataOfSelectedItemOnly = False
        ' This flag pair matches the other parameter-list builders. The menu builders set
        ' ExtractDataOfSelectedItemOnly to True and leave IsEndOfBranch unset.
        .IsEndOfBranch = True
        .CurrentlySelectedItemIndex = -1

        Dim CurrentCommandItem As MyCommandItem
        Dim lclIndex As Integer = -1
        Dim outerNextSyntaxPosition As Integer

        globalNextSyntaxPosition_ += 1
        ' With the counter at 3 on entry, outer becomes 4, the six parameters take positions 5
        ' through 10 and help takes 11. The global counter stays at 4.
        outerNextSyntaxPosition = globalNextSyntaxPosition_

        CurrentCommandItem = InitializeMyCommandItem()
        lclIndex += 1
        outerNextSyntaxPosition += 1
        With CurrentCommandItem
            .Index = lclIndex
            .DisplayName = "output"
            .Switch = "output="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Each combo box filled by SetComboBoxData first calls IncrementComboIndex with True,
            ' True, then takes each option's index from a call with False, False. A new option
            ' needs one more call in that same form.
            Dim localComboBoxIndex As Integer = IncrementComboIndex(True, True)

            ' There are three output choices, each using the same text as label and token.
            SetComboBoxData(.ComboBoxItems, "file", "file", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "debugger", "debugger", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "both", "both", IncrementComboIndex(False, False))
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = outerNextSyntaxPosition
        End With
        ReDim Preserve .Item(lclIndex)
        .Item(lclIndex) = CurrentCommandItem

        CurrentCommandItem = InitializeMyCommandItem()
        lclIndex += 1
        outerNextSyntaxPosition += 1
        With CurrentCommandItem
            .Index = lclIndex
            .DisplayName = "trace file prefix"
            ' Like every switch in this list, it ends in '=' and sets
            ' ConcatenateTextValueToPrevText.
            .Switch = "trace-file-prefix="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = outerNextSyntaxPosition
        End With
        ReDim Preserve .Item(lclIndex)
        .Item(lclIndex) = CurrentCommandItem

        CurrentCommandItem = InitializeMyCommandItem()
        lclIndex += 1
        outerNextSyntaxPosition += 1
        With CurrentCommandItem
            .Index = lclIndex
            .DisplayName = "Logging level"
            .Switch = "level="
            .InputControlType = InputControlTypeEnum.ComboBox
            Dim localComboBoxIndex As Integer = IncrementComboIndex(True, True)

            SetComboBoxData(.ComboBoxItems, "default", "default", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "verbose", "verbose", IncrementComboIndex(False, False))
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = outerNextSyntaxPosition
        End With
        ReDim Preserve .Item(lclIndex)
        .Item(lclIndex) = CurrentCommandItem

        CurrentCommandItem = InitializeMyCommandItem()
        lclIndex += 1
        outerNextSyntaxPosition += 1
        With CurrentCommandItem
            .Index = lclIndex
            .DisplayName = "format"
            .Switch = "format="
            .InputControlType = InputControlTypeEnum.ComboBox
            Dim localComboBoxIndex As Integer = IncrementComboIndex(True, True)

            ' Label and token differ here: ANSI gives ansi and hexadecimal gives hex.
            SetComboBoxData(.ComboBoxItems, "ANSI", "ansi", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "hexadecimal", "hex", IncrementComboIndex(False, False))
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = outerNextSyntaxPosition
        End With
        ReDim Preserve .Item(lclIndex)
        .Item(lclIndex) = CurrentCommandItem

        CurrentCommandItem = InitializeMyCommandItem()
        lclIndex += 1
        outerNextSyntaxPosition += 1
        With CurrentCommandItem
            .Index = lclIndex
            ' The size is typed into a text box, so the byte count is taken as entered.
            .DisplayName = "maximum trace file size (Bytes)"
            .Switch = "max-trace-file-size="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = outerNextSyntaxPosition
        End With
        ReDim Preserve .Item(lclIndex)
        .Item(lclIndex) = CurrentCommandItem

        CurrentCommandItem = InitializeMyCommandItem()
        lclIndex += 1
        outerNextSyntaxPosition += 1
        With CurrentCommandItem
            .Index = lclIndex
            .DisplayName = "state"
            .Switch = "state="
            ' State takes its options from enabledDisabledCombo_ instead of SetComboBoxData calls,
            ' and no IncrementComboIndex call comes before it.
            .ComboBoxItems = enabledDisabledCombo_
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = outerNextSyntaxPosition
        End With
        ReDim Preserve .Item(lclIndex)
        .Item(lclIndex) = CurrentCommandItem

        '////////////////////////////////
        'DONOT REMOVE
        Dim LastItem As New MyCommandItem

        lclIndex += 1
        outerNextSyntaxPosition += 1
        ' Help is built with New rather than InitializeMyCommandItem and takes the position and
        ' index after state.
        With LastItem
            .Index = lclIndex
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = outerNextSyntaxPosition
        End With
        ReDim Preserve .Item(lclIndex)
        ' Seven items sit at indexes 0 to 6, so the Count set below is 7.
        .Item(lclIndex) = LastItem
        '////////////////////////////////

        .Count = lclIndex + 1
    End With
End Function

End Module
