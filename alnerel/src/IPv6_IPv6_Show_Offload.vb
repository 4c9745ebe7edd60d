''' <summary>
''' Builds the two-item parameter list for netsh interface IPv6 "show offload". It holds the shared
''' interface-name item at index 0 and syntax position 7, then help at index 1 and position 8, with
''' Count set from the last index.
''' </summary>
Module IPv6_IPv6_Show_Offload
    Public Function InitializeNetshInterfaceIPv6IPv6ShowOffloadData() As MyCommandItemCollection
        With InitializeNetshInterfaceIPv6IPv6ShowOffloadData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim mcmdItem As MyCommandItem
            Dim index As Integer = -1
            Dim syntaxposition As Integer = 6
            'shared name switch interface
            index += 1 : syntaxposition += 1
            ReDim Preserve .Item(index)
            .Item(index) = InitializeNesthInterfaceNameSharedSwitchData()
            .Item(index).Index = index
            .Item(index).SyntaxPosition = syntaxposition
            ' Switch is not overridden here, so this item keeps whatever switch the shared
            ' template supplies.
            .Item(index).IsRequired = False

            'help 
            Dim mcHelp As New MyCommandItem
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

            ' Index ends at 1, so Count is 2.
            .Count = index + 1
        End With
    End Function
End Module
