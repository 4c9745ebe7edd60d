''' <summary>
''' Builds the netsh winsock menu of dump, audit trail, remove provider, help, reset and show
''' catalog entries, adding one array slot per entry and setting Count from the last index. All six
''' share one syntax position, taken from a single raise of the shared globalNextSyntaxPosition_
''' counter. Only remove provider has a sub-menu, built at once by WinSock_RemoveProvider, which
''' raises the counter itself. The counter is reset before every entry so that the entries after it
''' keep the same position.
''' </summary>
Module WinSock
    Public Function InitializeNetshWinSockData() As MyCommandItemCollection
        ' The With block fills the function's implicit return variable, which is returned when the
        ' function ends.
        With InitializeNetshWinSockData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1 'no item selected

            Dim CurrentItemIndex As Integer = -1
            globalNextSyntaxPosition_ += 1
            ' Example: with the counter at 7 on entry it becomes 8, and all six entries take
            ' position 8. The counter is 8 again after the last reset.
            Dim CurrentItemSyntaxPosition As Integer = globalNextSyntaxPosition_

            CurrentItemIndex += 1
            globalNextSyntaxPosition_ = CurrentItemSyntaxPosition
            ' ReDim Preserve keeps the earlier entries while the array grows to CurrentItemIndex +
            ' 1 slots, and the fields are then set directly on the new slot.
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex).DisplayName = "Dump"
            .Item(CurrentItemIndex).FullName = "Display configuration script"
            .Item(CurrentItemIndex).SyntaxPosition = CurrentItemSyntaxPosition
            .Item(CurrentItemIndex).Switch = "dump"
            .Item(CurrentItemIndex).Index = CurrentItemIndex
            .Item(CurrentItemIndex).ExecuteOnDBLClick = True

            CurrentItemIndex += 1
            globalNextSyntaxPosition_ = CurrentItemSyntaxPosition
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex).DisplayName = "audit trail"
            .Item(CurrentItemIndex).FullName = "Show the audit trail of Layered Service Providers (LSPs) that have been installed and uninstalled"
            .Item(CurrentItemIndex).SyntaxPosition = CurrentItemSyntaxPosition
            ' Two-word keywords such as audit trail are stored as a single Switch string.
            .Item(CurrentItemIndex).Switch = "audit trail"
            .Item(CurrentItemIndex).Index = CurrentItemIndex
            .Item(CurrentItemIndex).ExecuteOnDBLClick = True

            CurrentItemIndex += 1
            globalNextSyntaxPosition_ = CurrentItemSyntaxPosition
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex).DisplayName = "remove provider"
            .Item(CurrentItemIndex).FullName = "Remove a Winsock Layered Service Provider (LSP) from the system"
            .Item(CurrentItemIndex).SyntaxPosition = CurrentItemSyntaxPosition
            .Item(CurrentItemIndex).Switch = "remove provider"
            .Item(CurrentItemIndex).Index = CurrentItemIndex
            ' After this call the counter is one higher, and the reset before the next entry
            ' undoes that.
            .Item(CurrentItemIndex).SubCommandsCollection = WinSock_RemoveProvider.InitializeNetshWinSockRemoveProviderData

            CurrentItemIndex += 1
            globalNextSyntaxPosition_ = CurrentItemSyntaxPosition
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex).DisplayName = "Help"
            .Item(CurrentItemIndex).SyntaxPosition = CurrentItemSyntaxPosition
            .Item(CurrentItemIndex).Switch = "?"
            .Item(CurrentItemIndex).Index = CurrentItemIndex
            .Item(CurrentItemIndex).ExecuteOnDBLClick = True

            CurrentItemIndex += 1
            globalNextSyntaxPosition_ = CurrentItemSyntaxPosition
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex).DisplayName = "reset"
            .Item(CurrentItemIndex).FullName = "Restore the Winsock Catalog to a clean state and uninstalls all Winsock Layered Service Providers"
            .Item(CurrentItemIndex).SyntaxPosition = CurrentItemSyntaxPosition
            .Item(CurrentItemIndex).Switch = "reset"
            .Item(CurrentItemIndex).Index = CurrentItemIndex
            .Item(CurrentItemIndex).ExecuteOnDBLClick = True

            CurrentItemIndex += 1
            globalNextSyntaxPosition_ = CurrentItemSyntaxPosition
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex).DisplayName = "show catalog"
            .Item(CurrentItemIndex).FullName = "Display the contents of the Winsock Catalog"
            .Item(CurrentItemIndex).SyntaxPosition = CurrentItemSyntaxPosition
            .Item(CurrentItemIndex).Switch = "show catalog"
            .Item(CurrentItemIndex).Index = CurrentItemIndex
            .Item(CurrentItemIndex).ExecuteOnDBLClick = True

            ' Six entries leave CurrentItemIndex at 5, giving a Count of 6.
            .Count = CurrentItemIndex + 1
        End With
    End Function
End Module
