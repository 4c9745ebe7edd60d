' Builds the parameter list for deleting a NAT address mapping: a required interface name, a
' required public IP and a help item. Like the other parameter lists, it fills the function's
' return value through With. Routing_IP_NAT_Delete calls it for its Address mapping entry.
Option Strict On
Option Explicit On

Module Routing_IP_NAT_Delete_AddressMapping
    Public Function InitializeNetshRoutingIPNATDeleteAddressMappingData() As MyCommandItemCollection
        With InitializeNetshRoutingIPNATDeleteAddressMappingData
            ' A Count of 3 matches ReDim .Item(2), which gives indexes 0 to 2, and the two values
            ' must change together.
            .Count = 3
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing NAT Delete AddressMapping"


            With .Item(0)
                .Index = 0
                .DisplayName = "Interface Name"
                .Switch = "name="
                ' Uses the same group 43 as every other Interface Name item in these lists, so
                ' keep them equal.
                .SharedValuesGroupIndex = 43

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .BrowseDialogType = Declarations.BrowseDialogTypeStruct.NicName
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With


            With .Item(1)
                .Index = 1
                .DisplayName = "Public IP"
                ' The switch here is public=, not the publicip= used by both port mapping lists.
                .Switch = "public="

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With

            With .Item(2)
                .Index = 2
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 11
            End With

        End With
    End Function
End Module
