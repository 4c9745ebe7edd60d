''' <summary>
''' Builds the field list for adding a reservation to a scope: target server, target scope, reserved
''' IP, DUID, IAID, client name and client comment, then Help. Each field is fetched fresh from
''' InitializeMyCommandItem, filled in and appended by widening the Item array, and Count is fixed
''' from the final index. Server and scope take fixed syntax positions 4 and 7. The rest follow from
''' a counter starting at 7, so the fields after the scope run from 10 upward in the order they are
''' added.
''' </summary>
Module DHCP_Server_V6_Scope_Add_ReservedIP
    Public Function InitializeNetshDHCPServerV6ScopeAddReservedIPData() As MyCommandItemCollection
        Dim MyNetshDHCPServerV6ScopeAddReservedIP As New MyCommandItemCollection
        With MyNetshDHCPServerV6ScopeAddReservedIP
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True '1- One liner command
            .CurrentlySelectedItemIndex = -1
            Dim newItem As New MyCommandItem

            Dim mItemIndex As Integer = -1
            ' Trace: the server bump gives 8 (unused, position 4), scope 9 (unused, position 7),
            ' reserved IP 10, DUID 11, IAID 12, client name 13, client comment 14 and Help 15.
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
            ' The same fixed position is used in every collection here that has a target server
            ' field.
            newItem.SyntaxPosition = 4
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = newItem


            'item: target Scope
            newItem = InitializeMyCommandItem()
            mItemIndex += 1 : xItemIndex += 1
            newItem.Index = mItemIndex
            newItem.DisplayName = "target scope"
            ' Shares group 79 with the scope fields of the exclusion range and lease collections.
            newItem.SharedValuesGroupIndex = 79
            newItem.InputControlType = InputControlTypeEnum.TextBox
            newItem.IsRequired = True
            newItem.AutoQuote = True
            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newItem.SyntaxPosition = 7
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = newItem

            'item: reserved ip
            newItem = InitializeMyCommandItem()
            mItemIndex += 1 : xItemIndex += 1

            newItem.Index = mItemIndex
            newItem.DisplayName = "reserved IP"
            newItem.InputControlType = InputControlTypeEnum.TextBox
            ' Reserved IP, DUID and IAID are all required, along with the scope. Positions come
            ' from insertion order, so moving any field shifts the syntax position of every field
            ' after it.
            newItem.IsRequired = True
            newItem.AutoQuote = True
            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newItem.SyntaxPosition = xItemIndex
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = newItem

            'item: DUID
            newItem = InitializeMyCommandItem()
            mItemIndex += 1 : xItemIndex += 1
            newItem.Index = mItemIndex
            newItem.DisplayName = "DUID"
            newItem.InputControlType = InputControlTypeEnum.TextBox
            newItem.IsRequired = True
            newItem.AutoQuote = True
            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newItem.SyntaxPosition = xItemIndex
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = newItem

            'item: IAID
            newItem = InitializeMyCommandItem()
            mItemIndex += 1 : xItemIndex += 1
            newItem.Index = mItemIndex
            newItem.DisplayName = "IAID"
            newItem.InputControlType = InputControlTypeEnum.TextBox
            newItem.IsRequired = True
            newItem.AutoQuote = True
            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newItem.SyntaxPosition = xItemIndex
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = newItem

            'item: client name
            newItem = InitializeMyCommandItem()
            mItemIndex += 1 : xItemIndex += 1
            newItem.Index = mItemIndex
            newItem.DisplayName = "client name"
            newItem.InputControlType = InputControlTypeEnum.TextBox
            ' Client name and client comment carry no IsRequired flag.
            newItem.AutoQuote = True
            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newItem.SyntaxPosition = xItemIndex
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = newItem

            'item: client comment
            newItem = InitializeMyCommandItem()
            mItemIndex += 1 : xItemIndex += 1
            newItem.Index = mItemIndex
            newItem.DisplayName = "client comment"
            newItem.InputControlType = InputControlTypeEnum.TextBox
            newItem.AutoQuote = True
            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newItem.SyntaxPosition = xItemIndex
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = newItem


            ' Help is built with New instead of InitializeMyCommandItem and marked as help with
            ' switch "?".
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


            ' mItemIndex is 7 after Help, so Count is 8.
            .Count = mItemIndex + 1
        End With
        Return MyNetshDHCPServerV6ScopeAddReservedIP
    End Function

End Module
