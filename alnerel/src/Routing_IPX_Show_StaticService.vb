Option Explicit On 
Option Strict On
Module Routing_IPX_Show_StaticService

    Function InitializeNetshRoutingIPXShowStaticServiceData() As MyCommandItemCollection

        ' Four items, upper bound 3. Only the interface name is required. Service type and
        ' service name keep fixed positions 8 and 9 and may stay empty.
        Dim o As New MyCommandItemCollection
        With o
            ' The array is sized before Count is set and before any slot is filled, because each
            ' finished item is stored with .Item(n) at the end of its own block.
            ReDim .Item(3)
            .Count = 4
            ' The show branch list that holds this one sets ExtractDataOfSelectedItemOnly to True,
            ' while this leaf list sets it False and marks itself as the end of the branch.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' The starting index of -1 lies outside the 0 to 3 slot range, so no item is selected
            ' when the list is built.
            .CurrentlySelectedItemIndex = -1

            Dim _CommandItem As New MyCommandItem
            With _CommandItem
                .Index = 0
                .DisplayName = "Interface Name"
                .SharedValuesGroupIndex = 43
                ' The same NIC browse dialog and shared group 43 are used here as in the other
                ' Interface Name items.
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(0) = _CommandItem

            _CommandItem = New MyCommandItem
            With _CommandItem
                .Index = 1
                .DisplayName = "Service Type"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Parts are placed by SyntaxPosition, so with all fields filled the order is
                ' interface name at 7, service type at 8, service name at 9, then /? at 10.
                .SyntaxPosition = 8
            End With
            .Item(1) = _CommandItem

            _CommandItem = New MyCommandItem
            With _CommandItem
                .Index = 2
                .DisplayName = "Service Name"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With
            .Item(2) = _CommandItem

            _CommandItem = New MyCommandItem
            With _CommandItem
                .Index = 3
                .DisplayName = "Help"
                ' This leaf Help uses the switch /?, while the Help of the show branch list uses ?
                ' instead.
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help at 10 follows the last parameter.
                .SyntaxPosition = 10
            End With
            .Item(3) = _CommandItem

        End With
        Return o

    End Function
End Module
