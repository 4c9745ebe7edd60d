' Builds the parameter list for deleting a NAT address range: a required interface name, a
' required start IP and a help item, placed in the function's return value. Routing_IP_NAT_Delete
' reaches it through its Address range entry.
Option Strict On
Option Explicit On

Module Routing_IP_NAT_Delete_AddressRange
    Public Function InitializeNetshRoutingIPNATDeleteAddressRangeData() As MyCommandItemCollection
        With InitializeNetshRoutingIPNATDeleteAddressRangeData
            ' Count 3 and ReDim .Item(2) must stay in step. Only start= is present, so the help
            ' item takes index 2.
            .Count = 3
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP NAT Delete AddressRange"


            With .Item(0)
                .Index = 0
                .DisplayName = "Interface Name"
                .Switch = "name="
                ' Uses group 43, which is shared with every Interface Name item in these parameter
                ' lists.
                .SharedValuesGroupIndex = 43

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .BrowseDialogType = Declarations.BrowseDialogTypeStruct.NicName
                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With


            With .Item(1)
                .Index = 1
                .DisplayName = "Start IP"
                .Switch = "start="

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True

                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With

            'ignore End IP

            With .Item(2)
                ' Index 2 comes straight after the start IP, because no end IP item sits between
                ' them.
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
