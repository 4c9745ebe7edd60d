''' <summary>
''' Builds the leaf collection for the show interface command. It has the same two-entry layout as
''' the show filter collection: an optional interface-name field at position 7 and Help at 9.
''' </summary>
Module Routing_IP_Show_Interface

    Public Function InitializeNetshRoutingIPShowInterfaceData() As MyCommandItemCollection

        With InitializeNetshRoutingIPShowInterfaceData

            .Count = 2
            .Item = New MyCommandItem(1) {}
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing AutoDHCP Show Interface"

        End With
        With InitializeNetshRoutingIPShowInterfaceData.Item(0)

            .Index = 0
            .DisplayName = "Interface Name"
            .Switch = "name="
            ' Group 43 links this field with the interface-name fields of the set and show
            ' collections. IsRequired is not set, so it keeps its default.
            .SharedValuesGroupIndex = 43
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            ' The NIC-name browse dialog is offered here, as on every interface-name field in this
            ' document.
            .BrowseDialogType = BrowseDialogTypeStruct.NicName
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7

        End With
        With InitializeNetshRoutingIPShowInterfaceData.Item(1)

            .Index = 1
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 9

        End With
    End Function

End Module
