''' <summary>
''' Builds the field list for the "scope" choice of the add command: target server, address, name,
''' comment and preference, then a Help item. It follows the same per-field steps as the option def
''' collection. Each field is fetched fresh from InitializeMyCommandItem and appended by widening
''' the Item array. mItemIndex numbers the slots and xItemIndex numbers the syntax positions.
''' </summary>
Module DHCP_Server_V6_Add_Scope

    Public Function InitializeNetshDHCPServerV6AddScopeData() As MyCommandItemCollection
        Dim MyNetshDHCPServerV6AddScope As New MyCommandItemCollection
        With MyNetshDHCPServerV6AddScope
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True '1- One liner command
            .CurrentlySelectedItemIndex = -1
            Dim newItem As New MyCommandItem

            Dim mItemIndex As Integer = -1
            ' Starts at 6. The target server's bump to 7 goes unused, so address gets 8 and the
            ' later fields get 9, 10 and 11.
            Dim xItemIndex As Integer = 6
            'item: target server  (Group 9)
            newItem = InitializeMyCommandItem()
            mItemIndex += 1 : xItemIndex += 1
            newItem.Index = mItemIndex
            newItem.DisplayName = "target server"
            newItem.SharedValuesGroupIndex = 9
            newItem.InputControlType = InputControlTypeEnum.TextBox
            newItem.AutoQuote = True
            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Fixed at 4 rather than taken from the running counter, so the server comes first
            ' whatever fields follow it.
            newItem.SyntaxPosition = 4
            ' ReDim Preserve keeps the earlier items while adding one slot at mItemIndex.
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = newItem

            'item: address
            newItem = InitializeMyCommandItem()
            mItemIndex += 1 : xItemIndex += 1
            newItem.Index = mItemIndex
            newItem.DisplayName = "address"
            newItem.InputControlType = InputControlTypeEnum.TextBox
            ' Address and name are the only fields given IsRequired; comment and preference leave
            ' it unset.
            newItem.IsRequired = True
            newItem.AutoQuote = True
            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newItem.SyntaxPosition = xItemIndex
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = newItem

            'item: name
            newItem = InitializeMyCommandItem()
            mItemIndex += 1 : xItemIndex += 1
            newItem.Index = mItemIndex
            newItem.DisplayName = "name"
            newItem.InputControlType = InputControlTypeEnum.TextBox
            newItem.IsRequired = True
            newItem.AutoQuote = True
            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newItem.SyntaxPosition = xItemIndex
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = newItem

            'item: comment
            newItem = InitializeMyCommandItem()
            mItemIndex += 1 : xItemIndex += 1
            newItem.Index = mItemIndex
            newItem.DisplayName = "comment"
            newItem.InputControlType = InputControlTypeEnum.TextBox
            newItem.AutoQuote = True
            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newItem.SyntaxPosition = xItemIndex
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = newItem

            'item: preference
            newItem = InitializeMyCommandItem()
            mItemIndex += 1 : xItemIndex += 1
            newItem.Index = mItemIndex
            newItem.DisplayName = "preference"
            newItem.InputControlType = InputControlTypeEnum.TextBox
            newItem.AutoQuote = True
            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newItem.SyntaxPosition = xItemIndex
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = newItem

            ' Help is built with New rather than InitializeMyCommandItem and given switch "?" and
            ' the help colour; its syntax position works out to 12.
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

            ' mItemIndex ends at 5, giving Count 6.
            .Count = mItemIndex + 1
        End With
        Return MyNetshDHCPServerV6AddScope
    End Function

End Module
