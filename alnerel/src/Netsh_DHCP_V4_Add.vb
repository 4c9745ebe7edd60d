''' <summary>
''' Builds the menu of subcommands offered under DHCP v4 add. It holds six named branches (class,
''' filter, filter exemption, M scope, option def, scope) and a closing Help entry, all at syntax
''' position 7. Each branch entry gets its child collection by calling that branch's own
''' initializer, so one call here builds the whole add subtree at once. The array grows one slot at
''' a time with ReDim Preserve, and Index mirrors each slot. Count is set from the last index after
''' Help is added.
''' </summary>
Module Netsh_DHCP_V4_Add
    Public Function InitializeNetshDHCPV4AddData() As MyCommandItemCollection
        Dim CommadCollection As MyCommandItemCollection
        With CommadCollection
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            ' Item starts at -1 so the first increment gives slot 0; the same value is both the
            ' array bound and what is stored in Index.
            Dim Item As Int32 = -1
            ' Every entry shares this one position and none is marked required; together with
            ' ExtractDataOfSelectedItemOnly they stand as alternatives for the same spot.
            Dim SyntaxPosition As Int32 = 7
            'class
            Item += 1
            ReDim Preserve .Item(Item)
            With .Item(Item)
                .DisplayName = "class"
                .SyntaxPosition = SyntaxPosition
                .Switch = "class"
                .Index = Item
                ' The child collection is built right here by the scope-style initializer of that
                ' module, not on first use.
                .SubCommandsCollection = Netsh_DHCP_V4_Add_Class.InitializeNetshDHCPV4AddClassData
            End With

            'filter
            Item += 1
            ReDim Preserve .Item(Item)
            With .Item(Item)
                .DisplayName = "filter"
                .SyntaxPosition = SyntaxPosition
                .Switch = "filter"
                .Index = Item
                .SubCommandsCollection = Netsh_DHCP_V4_Add_Filter.InitializeNetshDHCPV4AddFilterData
            End With

            'filter exemption
            Item += 1
            ReDim Preserve .Item(Item)
            With .Item(Item)
                .DisplayName = "filter exemption"
                .SyntaxPosition = SyntaxPosition
                ' The switch drops the space that the display name has, e.g. "filterexemption"
                ' against "filter exemption", as "optiondef" does below.
                .Switch = "filterexemption"
                .Index = Item
                .SubCommandsCollection = Netsh_DHCP_V4_Add_FilterExemption.InitializeNetshDHCPV4AddFilterExemptionData
            End With

            'mscope
            Item += 1
            ReDim Preserve .Item(Item)
            With .Item(Item)
                .DisplayName = "M scope"
                .SyntaxPosition = SyntaxPosition
                .Switch = "mscope"
                .Index = Item
                .SubCommandsCollection = Netsh_DHCP_V4_Add_MScope.InitializeNetshDHCPV4AddMScopeData
            End With
            'option def
            Item += 1
            ReDim Preserve .Item(Item)
            With .Item(Item)
                .DisplayName = "option def"
                .SyntaxPosition = SyntaxPosition
                .Switch = "optiondef"
                .Index = Item
                .SubCommandsCollection = Netsh_DHCP_V4_Add_Optiondef.InitializeNetshDHCPV4AddOptiondefData
            End With

            'scope
            Item += 1
            ReDim Preserve .Item(Item)
            With .Item(Item)
                .DisplayName = "scope"
                .SyntaxPosition = SyntaxPosition
                .Switch = "scope"
                .Index = Item
                .SubCommandsCollection = Netsh_DHCP_V4_Add_Scope.InitializeNetshDHCPV4AddScopeData
            End With

            'HELP ALWAYS MUST BE LAST ITEM OFF LOADER
            Item += 1
            ReDim Preserve .Item(Item)
            With .Item(Item)
                .DisplayName = "Help"
                .SyntaxPosition = SyntaxPosition
                .Switch = "help"
                .Index = Item
                ' Help gets no SubCommandsCollection, so nothing hangs below it; it is flagged to
                ' run on double-click instead.
                .ExecuteOnDBLClick = True
            End With

            ' Count is one more than the last zero-based slot: seven entries in slots 0 to 6 give
            ' Count 7.
            .Count = Item + 1
            'NOTE THIS MAY BE THE LAST COMMAND;SO DON'T RETURN THE NUMBER OF
            ' REQUIRED OPTIONS
        End With
        Return CommadCollection
    End Function
End Module
