Module Netsh_Firewall_Delete

    ''' <summary>
    ''' Top menu of the delete command. Each entry opens its own submenu. The function's own name is
    ''' the collection that is filled and returned.
    ''' </summary>
    Public Function InitializeNetshFirewallDeleteData() As MyCommandItemCollection

        With InitializeNetshFirewallDeleteData

            .ExtractDataOfSelectedItemOnly = True

            .CurrentlySelectedItemIndex = -1

            'the index of a command that has just been added is supposed to be incremented every time a command is added (e.g Index + 1)
            Dim IDX As Integer = -1

            'The syntax position of this entry - used for help/hint on back color of item
            Dim SOB As Integer = 4

            IDX = IDX + 1
            ' Preserve keeps the entries already filled; without it each ReDim would clear them.
            ReDim Preserve .Item(IDX)


            .Item(IDX).DisplayName = "Allowed program"
            ' SOB is never raised in this menu, so all three entries share syntax position 4.
            .Item(IDX).SyntaxPosition = SOB
            .Item(IDX).Switch = "allowedprogram"
            .Item(IDX).Index = IDX
            .Item(IDX).SubCommandsCollection = InitializeNetshFirewallDeleteAllowedProgramData()


            IDX = IDX + 1
            ReDim Preserve .Item(IDX)

            .Item(IDX).DisplayName = "Help"
            .Item(IDX).SyntaxPosition = SOB
            .Item(IDX).Switch = "?"
            .Item(IDX).Index = IDX

            .Item(IDX).ExecuteOnDBLClick = True


            IDX = IDX + 1
            ReDim Preserve .Item(IDX)

            .Item(IDX).DisplayName = "Port opening"
            .Item(IDX).SyntaxPosition = SOB
            .Item(IDX).Switch = "portopening"
            .Item(IDX).Index = IDX
            .Item(IDX).SubCommandsCollection = InitializeNetshFirewallDeletePortOpeningData()


            '//When done
            .Count = IDX + 1

        End With

    End Function

End Module
