''' <summary>
''' Builds the option list for a statistics display command: a refresh-rate text field followed by a
''' help item. Each item goes into the returned collection by growing its array one slot at a time.
''' </summary>
Module IPv6_IPv6_Show_IPStats
    ''' <summary>
    ''' There are two options: rr at index 0, position 7, then help at index 1, position 8.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPv6IPv6ShowIPStatsData() As MyCommandItemCollection
        ' The function's own return variable is filled in place through With, so the collection
        ' built here is what the caller receives.
        With InitializeNetshInterfaceIPv6IPv6ShowIPStatsData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim mcmdItem As MyCommandItem
            Dim index As Integer = -1
            ' Both counters start one below their first values, so the increment before each item
            ' gives that item its own index and position.
            Dim syntaxposition As Integer = 6


            'refresh 
            mcmdItem = InitializeMyCommandItem()

            index += 1 : syntaxposition += 1
            mcmdItem.DisplayName = "Refresh Rate"
            mcmdItem.Switch = "rr="
            mcmdItem.Index = index
            mcmdItem.InputControlType = InputControlTypeEnum.TextBox
            mcmdItem.ConcatenateTextValueToPrevText = True
            ' The rr value is typed freely, appended after the rr= switch and quoted
            ' automatically.
            mcmdItem.AutoQuote = True
            mcmdItem.SyntaxPosition = syntaxposition
            mcmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Preserve keeps earlier items while the array grows to the new index. Without it, the
            ' rr item would be lost when help is added.
            ReDim Preserve .Item(index)
            .Item(index) = mcmdItem


            'help 
            Dim mcHelp As New MyCommandItem
            index += 1 : syntaxposition += 1
            mcHelp.Index = index
            mcHelp.DisplayName = "Help"
            mcHelp.Switch = "?"
            ' Help runs on double-click and uses the help background color instead of the group
            ' color.
            mcHelp.ExecuteOnDBLClick = True
            mcHelp.PermanentBgColor = globalHelpItemBackgroundColoR_
            mcHelp.IsHelpItem = True
            mcHelp.SyntaxPosition = syntaxposition
            ReDim Preserve .Item(index)
            .Item(index) = mcHelp

            ' Count equals the array length, 2 here, because the upper bound equals index.
            .Count = index + 1
        End With
    End Function
End Module
