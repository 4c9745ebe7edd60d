' Builds the input form for setting a static route. It holds two required bare values, interface
' name and network, then three optional keyword values and a help item, six slots in all. The
' inputs take syntax positions 7 to 11 in array order, and the help item is given 18.
Option Explicit On 
Option Strict On


Module Routing_IPX_Set_StaticRoute
    Function InitializeNetshRoutingIPXSetStaticRouteData() As MyCommandItemCollection
        Dim o As New MyCommandItemCollection
        With o
            ' Count 6 and ReDim .Item(5) describe the same six slots, 0 to 5. Change both together
            ' when an item is added or removed.
            .Count = 6
            ReDim .Item(5)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies outside the 0 to 5 index range, so no slot is marked as current when the
            ' form is built.
            .CurrentlySelectedItemIndex = -1

            Dim _CommandItem As New MyCommandItem
            With _CommandItem
                .Index = 0
                .DisplayName = "Interface Name"
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(0) = _CommandItem

            _CommandItem = New MyCommandItem
            With _CommandItem
                .Index = 1
                ' Network has no Switch, so like the name item it is a bare value; it is also
                ' marked required.
                .DisplayName = "Network"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With
            .Item(1) = _CommandItem

            _CommandItem = New MyCommandItem
            With _CommandItem
                .Index = 2
                .DisplayName = "Next Hop MAC Address"
                ' The three keyword items, NEXTHOPMACADDRESS=, TICKS= and HOPS=, each pair an "="
                ' switch with ConcatenateTextValueToPrevText and use colour group 2. This sets
                ' them apart from the two required values, which use group 1.
                .Switch = "NEXTHOPMACADDRESS="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 9
            End With
            .Item(2) = _CommandItem

            _CommandItem = New MyCommandItem
            With _CommandItem
                .Index = 3
                .DisplayName = "Ticks"
                .Switch = "TICKS="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 10
            End With
            .Item(3) = _CommandItem

            _CommandItem = New MyCommandItem
            With _CommandItem
                .Index = 4
                .DisplayName = "Hops"
                .Switch = "HOPS="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 11
            End With
            .Item(4) = _CommandItem

            _CommandItem = New MyCommandItem
            With _CommandItem
                .Index = 5
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' The help item's position of 18 leaves 12 to 17 unused after Hops at 11. Any new
                ' input that should sort before help needs a position below 18.
                .SyntaxPosition = 18
            End With
            .Item(5) = _CommandItem
        End With
        Return o
    End Function
End Module
