''' <summary>
''' Builds the field list for deleting a lease from a scope: target server, target scope and an IPv6
''' address, then Help. It uses the same build-and-append steps as the other scope-level
''' collections. The server and scope sit at fixed syntax positions 4 and 7, while the address and
''' Help are placed by a counter starting at 7.
''' </summary>
Module DHCP_Server_V6_Scope_Delete_Lease
    Public Function InitializeNetshDHCPServerV6ScopeDeleteLeaseData() As MyCommandItemCollection
        Dim MyNetshDHCPServerV6ScopeDeleteLease As New MyCommandItemCollection
        With MyNetshDHCPServerV6ScopeDeleteLease
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True '1- One liner command
            .CurrentlySelectedItemIndex = -1
            Dim newItem As New MyCommandItem

            Dim mItemIndex As Integer = -1
            ' Bumped to 8 and 9 for server and scope, which ignore it, so the address lands on 10
            ' and Help on 11.
            Dim xItemIndex As Integer = 7
            'item: target server  (Group 9)
            newItem = InitializeMyCommandItem()
            mItemIndex += 1 : xItemIndex += 1
            newItem.Index = mItemIndex
            newItem.DisplayName = "target server"
            newItem.SharedValuesGroupIndex = 9
            newItem.InputControlType = InputControlTypeEnum.TextBox
            newItem.AutoQuote = True
            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newItem.SyntaxPosition = 4
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = newItem


            'item: target Scope
            newItem = InitializeMyCommandItem()
            mItemIndex += 1 : xItemIndex += 1
            newItem.Index = mItemIndex
            newItem.DisplayName = "target scope"
            ' Group 79, as on the scope field of the exclusion range and reservation collections.
            newItem.SharedValuesGroupIndex = 79
            newItem.InputControlType = InputControlTypeEnum.TextBox
            newItem.IsRequired = True
            newItem.AutoQuote = True
            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newItem.SyntaxPosition = 7
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = newItem

            'item: ipv6 address
            newItem = InitializeMyCommandItem()
            mItemIndex += 1 : xItemIndex += 1

            newItem.Index = mItemIndex
            newItem.DisplayName = "IPv6 address"
            newItem.InputControlType = InputControlTypeEnum.TextBox
            ' Together with the scope, this is the only required field; the server stays optional.
            newItem.IsRequired = True
            newItem.AutoQuote = True
            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newItem.SyntaxPosition = xItemIndex
            ' ReDim Preserve keeps the server and scope items intact while adding this third slot.
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = newItem


            Dim hlp As New MyCommandItem
            'item Help
            hlp = New MyCommandItem
            mItemIndex += 1 : xItemIndex += 1
            hlp.Index = mItemIndex
            hlp.DisplayName = "Help"
            hlp.Switch = "?"
            hlp.ExecuteOnDBLClick = True
            hlp.PermanentBgColor = globalHelpItemBackgroundColoR_
            hlp.IsHelpItem = True
            hlp.SyntaxPosition = xItemIndex
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = hlp

            ' Four items with indexes 0 to 3, so Count is 4.
            .Count = mItemIndex + 1
        End With
        Return MyNetshDHCPServerV6ScopeDeleteLease
    End Function

End Module
