''' <summary>
''' Builds the option list for showing potential routers. The list holds an optional interface
''' option from the shared interface builder, a level combo box with normal and verbose choices, and
''' a help item. Index and syntax position advance together before each item, and the final array
''' length becomes Count.
''' </summary>
Module IPv6_IPv6_Show_PotentialRouters
    ''' <summary>
    ''' There are three options: interface 0/7, level 1/8 and help 2/9. Each option is added by
    ''' growing the array one slot with Preserve and then storing the item.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPv6IPv6ShowPotentialRoutersData() As MyCommandItemCollection
        ' Everything is written into the function's implicit return variable, so no Return
        ' statement is needed.
        With InitializeNetshInterfaceIPv6IPv6ShowPotentialRoutersData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim mcmdItem As MyCommandItem
            Dim index As Integer = -1
            ' An item added without the paired increment would overwrite the previous slot and
            ' repeat its syntax position.
            Dim syntaxposition As Integer = 6
            'shared name switch interface
            index += 1 : syntaxposition += 1
            ReDim Preserve .Item(index)
            ' The shared item is stored first and then adjusted in place. Its Index,
            ' SyntaxPosition, IsRequired and Switch come from this list, not from the builder.
            .Item(index) = InitializeNesthInterfaceNameSharedSwitchData()
            .Item(index).Index = index
            .Item(index).SyntaxPosition = syntaxposition
            .Item(index).IsRequired = False
            .Item(index).Switch = "interface="

            'level "<normal|verbose>"
            mcmdItem = Functions.InitializeMyCommandItem
            index += 1 : syntaxposition += 1
            mcmdItem.Index = index
            mcmdItem.DisplayName = "Display Level"
            mcmdItem.Switch = "level="
            mcmdItem.InputControlType = InputControlTypeEnum.ComboBox
            ' An upper bound of 1 gives two slots, matching Count 2. Adding a third choice means
            ' changing both.
            mcmdItem.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            mcmdItem.ComboBoxItems.Count = 2
            'first
            IncrementComboIndex(IIf(True, True, False), True)
            ' Each choice sets a display text and then its switch value, normal first and verbose
            ' second.
            mcmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = ("Display one line per interface.")
            mcmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = ("normal")
            mcmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = ("Display extra information on each interface.")
            mcmdItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = ("verbose")
            mcmdItem.ConcatenateTextValueToPrevText = True
            mcmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            mcmdItem.SyntaxPosition = syntaxposition
            ReDim Preserve .Item(index)
            .Item(index) = mcmdItem

            'help 
            Dim mcHelp As New MyCommandItem
            ' Help comes last, so it takes the highest syntax position, 9.
            index += 1 : syntaxposition += 1
            mcHelp.Index = index
            mcHelp.DisplayName = "Help"
            mcHelp.Switch = "?"
            mcHelp.ExecuteOnDBLClick = True
            mcHelp.PermanentBgColor = globalHelpItemBackgroundColoR_
            mcHelp.IsHelpItem = True
            mcHelp.SyntaxPosition = syntaxposition
            ReDim Preserve .Item(index)
            .Item(index) = mcHelp

            ' Count 3 equals the array length, because the upper bound equals index.
            .Count = index + 1
        End With
    End Function
End Module
