''' <summary>
''' Builds the fields for setting a multicast scope's life: target server, a required target
''' multicast scope, a required time and a closing help item. Each field is stored at the slot that
''' currentIndex reaches after starting at -1, so the slots run 0 to 3.
''' </summary>
Module DHCP_Server_V4_MScope_Set_Scopelife
    Friend Function InitializeNetshDHCPServerV4MScopeSetScopelifeData() As MyCommandItemCollection
        Dim CollectionToInitialize As New MyCommandItemCollection

        CollectionToInitialize.ExtractDataOfSelectedItemOnly = False

        ' Marks this collection as the end of a branch. No item in it is given a sub-collection.
        CollectionToInitialize.IsEndOfBranch = True

        CollectionToInitialize.CurrentlySelectedItemIndex = -1
        Dim thisItem As New MyCommandItem


        Dim currentIndex As Integer = -1
        ' Starts at 7 and is raised for every item, including the two that then override it. The
        ' values run 8, 9, 10 and 11, so time gets 10 and help gets 11.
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
        ' Fixed at 4 instead of the counter's 8, the same value the other field builders use for
        ' target server.
        thisItem.SyntaxPosition = 4
        ReDim Preserve CollectionToInitialize.Item(currentIndex)
        CollectionToInitialize.Item(currentIndex) = thisItem

        'target multicast scope
        thisItem = InitializeMyCommandItem()
        currentIndex += 1
        localSyntaxPosition += 1
        thisItem.Index = currentIndex
        thisItem.DisplayName = "target multicast scope"
        thisItem.SharedValuesGroupIndex = 78
        thisItem.InputControlType = InputControlTypeEnum.TextBox
        thisItem.IsRequired = True
        thisItem.AutoQuote = True
        thisItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        thisItem.SyntaxPosition = 7
        ReDim Preserve CollectionToInitialize.Item(currentIndex)
        CollectionToInitialize.Item(currentIndex) = thisItem

        'time
        thisItem = InitializeMyCommandItem()
        currentIndex += 1
        localSyntaxPosition += 1
        thisItem.Index = currentIndex
        thisItem.DisplayName = "time"
        thisItem.InputControlType = InputControlTypeEnum.TextBox
        thisItem.IsRequired = True
        thisItem.AutoQuote = True
        thisItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        thisItem.SyntaxPosition = localSyntaxPosition
        ReDim Preserve CollectionToInitialize.Item(currentIndex)
        CollectionToInitialize.Item(currentIndex) = thisItem

        '--------------------------------------------------------------------------------------
        'Help item
        '--------------------------------------------------------------------------------------
        thisItem = New MyCommandItem

        ' The help item is made with New instead of InitializeMyCommandItem. Only the properties
        ' set below are given values here, and its Switch is "?".
        currentIndex += 1
        localSyntaxPosition += 1
        thisItem.Index = currentIndex
        thisItem.DisplayName = "Help"
        thisItem.Switch = "?"
        thisItem.ExecuteOnDBLClick = True
        thisItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        thisItem.IsHelpItem = True
        thisItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve CollectionToInitialize.Item(currentIndex)
        CollectionToInitialize.Item(currentIndex) = thisItem

        ' currentIndex ends at 3, so Count is 4.
        CollectionToInitialize.Count = currentIndex + 1

        Return CollectionToInitialize
    End Function
End Module
