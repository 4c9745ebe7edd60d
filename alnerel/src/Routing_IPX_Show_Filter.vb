' Builds the leaf form for showing the filters of one interface. It has a required interface-name
' box with browse type NicName and group 43 at syntax position 7, and a help item at 8, in a
' two-slot collection.
Option Explicit On 
Option Strict On

Module Routing_IPX_Show_Filter
    Function InitializeNetshRoutingIPXShowFilterData() As MyCommandItemCollection
        Dim o As New MyCommandItemCollection
        With o
            ' ReDim .Item(1) gives slots 0 and 1, which matches Count = 2 on the next line.
            ReDim .Item(1)
            .Count = 2
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim _CommandItem As New MyCommandItem
            With _CommandItem
                .Index = 0
                .DisplayName = "Interface Name"
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                ' The interface name is required here, whereas the show-route and show-service
                ' forms mark none of their inputs as required.
                .IsRequired = True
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
