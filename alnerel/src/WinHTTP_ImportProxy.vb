''' <summary>
''' Builds the parameter list for importing the WinHTTP proxy: one required source combo box and a
''' trailing help item. Each item takes the next syntax position from a local copy of the counter,
''' which is advanced once for the whole list.
''' </summary>
Module WinHTTP_ImportProxy

Public Function InitializeNetshWinHTTPImportProxyData() As alnerel.MyCommandItemCollection
    With InitializeNetshWinHTTPImportProxyData
        .ExtractDataOfSelectedItemOnly = False
        .IsEndOfBranch = True
        .CurrentlySelectedItemIndex = -1

        Dim CurrentCommandItem As MyCommandItem
        Dim lclIndex As Integer = -1
        Dim outerNextSyntaxPosition As Integer

        globalNextSyntaxPosition_ += 1
        outerNextSyntaxPosition = globalNextSyntaxPosition_

        CurrentCommandItem = InitializeMyCommandItem()
        lclIndex += 1
        outerNextSyntaxPosition += 1
        With CurrentCommandItem
            .Index = lclIndex
            .DisplayName = "source"
            .Switch = "source="
            .InputControlType = InputControlTypeEnum.ComboBox
            .IsRequired = True
            ' IncrementComboIndex is called with True, True before the options are added. Each
            ' option then takes its index from a call with False, False.
            Dim localComboBoxIndex As Integer = IncrementComboIndex(True, True)

            ' The single option pairs the label "internet explorer" with the shorter token "ie".
            SetComboBoxData(.ComboBoxItems, "internet explorer", "ie", IncrementComboIndex(False, False))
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
        ' Help takes the position after source. A counter of 4 on entry gives outer 5, source 6
        ' and help 7.
        outerNextSyntaxPosition += 1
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
        .Item(lclIndex) = LastItem
        '////////////////////////////////

        .Count = lclIndex + 1
    End With
End Function

End Module
