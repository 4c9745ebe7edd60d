''' <summary>
''' Builds the field list for adding an exclusion range to a scope: target server, target scope,
''' start IP and end IP, then Help. Items are made and appended the same way as in the add
''' collections. Both the server and scope fields take fixed syntax positions, so the running
''' position counter only governs the range fields and Help.
''' </summary>
Module DHCP_Server_V6_Scope_Add_ExcludeRange
    Public Function InitializeNetshDHCPServerV6ScopeAddExcludeRangeData() As MyCommandItemCollection
        Dim MyNetshDHCPServerV6ScopeAddExcludeRange As New MyCommandItemCollection
        With MyNetshDHCPServerV6ScopeAddExcludeRange
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True '1- One liner command
            .CurrentlySelectedItemIndex = -1
            Dim newItem As New MyCommandItem

            Dim mItemIndex As Integer = -1
            ' Starts at 7 here, one higher than in the add collections. Its bumps to 8 and 9 go to
            ' the server and scope fields, which ignore them, so start IP lands on 10, end IP on
            ' 11 and Help on 12.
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
            ' Group 79 is set on the scope field in each of the three scope-level collections
            ' here, just as group 9 is set on the server field.
            newItem.SharedValuesGroupIndex = 79
            newItem.InputControlType = InputControlTypeEnum.TextBox
            newItem.IsRequired = True
            newItem.AutoQuote = True
            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Fixed position 7 places the scope between the server at 4 and the range fields
            ' starting at 10.
            newItem.SyntaxPosition = 7
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = newItem

            'item: startip
            newItem = InitializeMyCommandItem()
            mItemIndex += 1 : xItemIndex += 1

            newItem.Index = mItemIndex
            newItem.DisplayName = "start IP"
            newItem.InputControlType = InputControlTypeEnum.TextBox
            ' Both ends of the range are required, as is the target scope; only the server is left
            ' optional.
            newItem.IsRequired = True
            newItem.AutoQuote = True
            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newItem.SyntaxPosition = xItemIndex
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = newItem

            'item: endip
            newItem = InitializeMyCommandItem()
            mItemIndex += 1 : xItemIndex += 1
            newItem.Index = mItemIndex
            newItem.DisplayName = "end IP"
            newItem.InputControlType = InputControlTypeEnum.TextBox
            newItem.IsRequired = True
            newItem.AutoQuote = True
            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newItem.SyntaxPosition = xItemIndex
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

            ' Five items with indexes 0 to 4, so Count is 5.
            .Count = mItemIndex + 1
        End With
        Return MyNetshDHCPServerV6ScopeAddExcludeRange
    End Function

End Module
