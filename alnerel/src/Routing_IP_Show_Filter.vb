''' <summary>
''' Builds the leaf collection for the show filter command: an optional interface-name field, tied
''' to shared group 43 and the NIC-name browse dialog, followed by Help.
''' </summary>
Module Routing_IP_Show_Filter

    Public Function InitializeNetshRoutingIPShowFilterData() As MyCommandItemCollection

        With InitializeNetshRoutingIPShowFilterData

            .Count = 2
            .Item = New MyCommandItem(1) {}
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP Show Filter"

        End With
        With InitializeNetshRoutingIPShowFilterData.Item(0)

            .Index = 0
            .DisplayName = "Interface Name"
            .Switch = "name="
            ' The field is not marked IsRequired, unlike the updateroutes interface field, so
            ' IsRequired keeps its default here.
            .SharedValuesGroupIndex = 43
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .BrowseDialogType = BrowseDialogTypeStruct.NicName
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Position 7, matching the first field of the other show collections.
            .SyntaxPosition = 7

        End With
        With InitializeNetshRoutingIPShowFilterData.Item(1)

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
