' Builds the leaf form for showing routes, with one optional network box at syntax position 7 and
' a help item at 8. Unlike most of the other builders, it has no interface-name item, no browse
' dialog and no shared values group.
Option Explicit On 
Option Strict On
Module Routing_IPX_Show_Route
    Function InitializeNetshRoutingIPXShowRouteData() As MyCommandItemCollection
        Dim o As New MyCommandItemCollection
        With o
            ' ReDim .Item(1) makes two slots, which matches Count = 2.
            ReDim .Item(1)
            .Count = 2
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim _CommandItem As New MyCommandItem
            With _CommandItem
                .Index = 0
                .DisplayName = "Network"
                ' Network carries neither a Switch nor IsRequired, so it is an optional bare
                ' value.
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(0) = _CommandItem

            _CommandItem = New MyCommandItem
            With _CommandItem
                .Index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 8
            End With
            .Item(1) = _CommandItem

        End With
        Return o

    End Function
End Module
