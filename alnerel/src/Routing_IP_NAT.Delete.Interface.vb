' Builds the parameter list for removing NAT from an interface: one required interface name and a
' help item, returned through the function's own name. Routing_IP_NAT_Delete uses it for its
' Interface entry.
Option Strict On
Option Explicit On

Module Routing_IP_NAT_Delete_Interface
    Public Function InitializeNetshRoutingIPNATDeleteInterfaceData() As MyCommandItemCollection
        With InitializeNetshRoutingIPNATDeleteInterfaceData
            ' Two items, so ReDim .Item(1) gives indexes 0 and 1, matching Count.
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP NAT Delete Interface"

            With .Item(0)
                .Index = 0
                .DisplayName = "Interface Name"
                .Switch = "name="
                ' Keep group 43 equal to that of the other Interface Name items.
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
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' The help item takes position 9, after the interface name at 7.
                .SyntaxPosition = 9
            End With

        End With
    End Function
End Module
