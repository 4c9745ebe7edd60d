''' <summary>
''' Builds the leaf collection for the updateroutes keyword: a single required interface-name field
''' at position 6, browsable through the NIC-name dialog, then Help at 7.
''' </summary>
Module Routing_IP_Set_UpdateRoutes

    Public Function InitializeNetshRoutingIPSetUpdateRoutesData() As MyCommandItemCollection

        With InitializeNetshRoutingIPSetUpdateRoutesData

            .Count = 2
            .Item = New MyCommandItem(1) {}
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

        End With
        With InitializeNetshRoutingIPSetUpdateRoutesData.Item(0)

            .Index = 0
            .DisplayName = "Interface Name"
            .Switch = "name="
            ' Shares group 43 with the interface-name fields of the route collections and the show
            ' filter and show interface collections.
            .SharedValuesGroupIndex = 43
            .ConcatenateTextValueToPrevText = True
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .BrowseDialogType = BrowseDialogTypeStruct.NicName
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6

        End With
        With InitializeNetshRoutingIPSetUpdateRoutesData.Item(1)

            .Index = 1
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 7

        End With
    End Function

End Module
