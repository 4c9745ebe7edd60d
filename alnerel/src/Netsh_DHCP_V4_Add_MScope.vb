''' <summary>
''' Builds the field list for the DHCPv4 add MScope command: an optional target server, a required
''' name, an optional comment, an optional time to live and a Help item, so Count ends at 5. Each
''' field except Help starts from InitializeMyCommandItem's result and is appended at the next index
''' k after the array grows by one. The collection is flagged as the end of its branch.
''' </summary>
Module Netsh_DHCP_V4_Add_MScope

    Function InitializeNetshDHCPV4AddMScopeData() As MyCommandItemCollection
        InitializeNetshDHCPV4AddMScopeData = New MyCommandItemCollection

        With InitializeNetshDHCPV4AddMScopeData

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            Dim tItem As New MyCommandItem

            Dim k As Integer = -1

            ' Trace: SynPos rises to 7 for target server but is not used there because that field
            ' is pinned at 4. Name then takes 8, Comment 9, Time to live 10 and Help 11.
            Dim SynPos As Integer = 6

            tItem = InitializeMyCommandItem()
            k = k + 1: SynPos = SynPos + 1

            tItem.Index = k
            tItem.DisplayName = "target server"
            ' Same group 9 as the target-server field in the other DHCPv4 add builders here.
            tItem.SharedValuesGroupIndex = 9
            tItem.InputControlType = InputControlTypeEnum.TextBox
            tItem.AutoQuote = True
            tItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tItem.SyntaxPosition = 4

            ReDim Preserve .Item(k)
            .Item(k) = tItem

            tItem = InitializeMyCommandItem()
            k = k + 1: SynPos = SynPos + 1

            tItem.Index = k
            tItem.DisplayName = "name"
            tItem.InputControlType = InputControlTypeEnum.TextBox
            tItem.IsRequired = True
            tItem.AutoQuote = True
            tItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tItem.SyntaxPosition = SynPos

            ReDim Preserve .Item(k)
            .Item(k) = tItem

            tItem = InitializeMyCommandItem()
            k = k + 1: SynPos = SynPos + 1

            tItem.Index = k
            tItem.DisplayName = "Comment"
            tItem.InputControlType = InputControlTypeEnum.TextBox
            ' Comment and Time to live set no IsRequired, unlike name, so both may be left blank.
            ' Time to live is a plain auto-quoted text box with no numeric setting in this code.
            tItem.AutoQuote = True
            tItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tItem.SyntaxPosition = SynPos

            ReDim Preserve .Item(k)
            .Item(k) = tItem

            tItem = InitializeMyCommandItem()
            k = k + 1: SynPos = SynPos + 1

            tItem.Index = k
            tItem.DisplayName = "Time to live"
            tItem.InputControlType = InputControlTypeEnum.TextBox
            tItem.AutoQuote = True
            tItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tItem.SyntaxPosition = SynPos

            ReDim Preserve .Item(k)
            .Item(k) = tItem

            Dim tItem2 As New MyCommandItem
            ' Help is built with New rather than InitializeMyCommandItem, runs on double-click,
            ' and takes index 4.
            tItem2 = New MyCommandItem
            k = k + 1: SynPos = SynPos + 1
            tItem2.Index = k
            tItem2.DisplayName = "Help"
            tItem2.Switch = "?"
            tItem2.ExecuteOnDBLClick = True
            tItem2.PermanentBgColor = globalHelpItemBackgroundColoR_
            tItem2.IsHelpItem = True
            tItem2.SyntaxPosition = SynPos

            ReDim Preserve .Item(k)
            .Item(k) = tItem2

            .Count = k + 1
        End With
    End Function
End Module
