' Builds the leaf form for the update command, with one required interface name and a help item.
' Here the interface name is a keyword item rather than a bare value. It carries the switch
' "name=" with ConcatenateTextValueToPrevText, a pairing the other builders use only on items not
' marked required.
Option Explicit On 
Option Strict On

Module Routing_IPX_Update
    Function InitializeNetshRoutingIPXUpdateData() As MyCommandItemCollection
        Dim o As New MyCommandItemCollection
        With o
            ReDim .Item(1)
            .Count = 2
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim _CommandItem As New MyCommandItem
            With _CommandItem
                .Index = 0
                .DisplayName = "Interface Name"
                ' This switch is in lower case, unlike the upper-case keyword switches in the set
                ' builders.
                .Switch = "name="
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                ' The item is both required and a keyword item; no other builder here combines the
                ' two.
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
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
