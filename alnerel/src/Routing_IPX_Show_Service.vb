' Builds the leaf form for showing services. It holds two optional bare text values, service type
' and then service name, at positions 7 and 8, and a help item at 9. Neither value is marked
' required, unlike the same two items in the set-static-service form.
Option Explicit On 
Option Strict On
Module Routing_IPX_Show_Service
    Function InitializeNetshRoutingIPXShowServiceData() As MyCommandItemCollection

        Dim o As New MyCommandItemCollection
        With o
            ' ReDim .Item(2) gives three slots, 0 to 2, which matches Count = 3.
            ReDim .Item(2)
            .Count = 3
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim _CommandItem As New MyCommandItem
            With _CommandItem
                .Index = 0
                .DisplayName = "Service Type"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(0) = _CommandItem

            _CommandItem = New MyCommandItem
            With _CommandItem
                .Index = 1
                ' Service name follows service type at position 8, the same order as in the
                ' set-static-service form.
                .DisplayName = "Service Name"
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
