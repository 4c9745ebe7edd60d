''' <summary>
''' Builds the fields for adding an exclusion range to a regular scope: target server, a required
''' target scope, required start and end IP addresses, and a help item. Each field is made with
''' InitializeMyCommandItem, configured, and stored in an array grown one slot at a time by ReDim
''' Preserve. The five items fill slots 0 to 4.
''' </summary>
Module DHCP_Server_V4_Scope_Add_ExcludeRange


    Friend Function InitializeNetshDHCPServerV4ScopeAddExcludeRangeData() As MyCommandItemCollection
        Dim CollectionToInitialize As New MyCommandItemCollection

        CollectionToInitialize.ExtractDataOfSelectedItemOnly = False

        CollectionToInitialize.IsEndOfBranch = True

        CollectionToInitialize.CurrentlySelectedItemIndex = -1
        Dim thisItem As New MyCommandItem


        Dim currentIndex As Integer = -1
        Dim localSyntaxPosition As Integer = 7

        '--------------------------------------------------------------------------------------
        'local items
        '--------------------------------------------------------------------------------------
        'Target Server
        thisItem = InitializeMyCommandItem()
        currentIndex += 1
        localSyntaxPosition += 1
        thisItem.Index = currentIndex
        thisItem.DisplayName = "target server"
        thisItem.SharedValuesGroupIndex = 9
        thisItem.InputControlType = InputControlTypeEnum.TextBox
        thisItem.AutoQuote = True
        thisItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        thisItem.SyntaxPosition = 4
        ReDim Preserve CollectionToInitialize.Item(currentIndex)
        CollectionToInitialize.Item(currentIndex) = thisItem

        'target scope
        thisItem = InitializeMyCommandItem()
        currentIndex += 1
        localSyntaxPosition += 1
        thisItem.Index = currentIndex
        thisItem.DisplayName = "target scope"
        ' Group 77 here, while the multicast scope builders use 78. The target server group, 9, is
        ' the same in all three field builders.
        thisItem.SharedValuesGroupIndex = 77
        thisItem.InputControlType = InputControlTypeEnum.TextBox
        thisItem.IsRequired = True
        thisItem.AutoQuote = True
        thisItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Fixed at 7 like the target multicast scope fields, so the scope field keeps the same
        ' position in each of these builders, while the counter reaches 9.
        thisItem.SyntaxPosition = 7
        ReDim Preserve CollectionToInitialize.Item(currentIndex)
        CollectionToInitialize.Item(currentIndex) = thisItem

        'Start IP address
        thisItem = InitializeMyCommandItem()
        currentIndex += 1
        localSyntaxPosition += 1
        thisItem.Index = currentIndex
        thisItem.DisplayName = "start IP"
        thisItem.InputControlType = InputControlTypeEnum.TextBox
        thisItem.IsRequired = True
        thisItem.AutoQuote = True
        thisItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' The counter has been raised three times from 7, so start IP takes position 10.
        thisItem.SyntaxPosition = localSyntaxPosition
        ReDim Preserve CollectionToInitialize.Item(currentIndex)
        CollectionToInitialize.Item(currentIndex) = thisItem

        'End IP address
        thisItem = InitializeMyCommandItem()
        currentIndex += 1
        localSyntaxPosition += 1
        thisItem.Index = currentIndex
        thisItem.DisplayName = "end IP"
        thisItem.InputControlType = InputControlTypeEnum.TextBox
        thisItem.IsRequired = True
        thisItem.AutoQuote = True
        thisItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' End IP takes position 11, one after start IP, so the two addresses keep their
        ' start-then-end order.
        thisItem.SyntaxPosition = localSyntaxPosition
        ReDim Preserve CollectionToInitialize.Item(currentIndex)
        CollectionToInitialize.Item(currentIndex) = thisItem
        '--------------------------------------------------------------------------------------
        'Help item
        '--------------------------------------------------------------------------------------
        thisItem = New MyCommandItem

        currentIndex += 1
        localSyntaxPosition += 1
        thisItem.Index = currentIndex
        thisItem.DisplayName = "Help"
        thisItem.Switch = "?"
        thisItem.ExecuteOnDBLClick = True
        thisItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        thisItem.IsHelpItem = True
        ' Help takes position 12, after both addresses.
        thisItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve CollectionToInitialize.Item(currentIndex)
        CollectionToInitialize.Item(currentIndex) = thisItem

        ' currentIndex ends at 4, so Count is 5.
        CollectionToInitialize.Count = currentIndex + 1

        Return CollectionToInitialize
    End Function


End Module
