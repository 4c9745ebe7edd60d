' Builds the leaf form for showing static routes. It has a required interface name, an optional
' network value and a help item, at syntax positions 7, 8 and 9. The interface-name item is set up
' as in the set-static-route form, but network here lacks the IsRequired flag it has there.
Option Explicit On 
Option Strict On
Module Routing_IPX_Show_StaticRoute
    Function InitializeNetshRoutingIPXShowStaticRouteData() As MyCommandItemCollection

        Dim o As New MyCommandItemCollection
        With o
            ' ReDim .Item(2) makes three slots, 0 to 2, which matches Count = 3.
            ReDim .Item(2)
            .Count = 3
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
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
                .DisplayName = "Network"
                ' Network is a bare value with no Switch and is left optional here.
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With
            .Item(1) = _CommandItem

            _CommandItem = New MyCommandItem
            With _CommandItem
                .Index = 2
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 9
            End With
            .Item(2) = _CommandItem

        End With
        Return o

    End Function
End Module
