' Builds the parameter list for netsh routing ip nat dump: an output-file item with switch > and a
' help item, returned through the function's own name.
Option Strict On
Option Explicit On

Module Routing_IP_NAT_Dump
    Public Function InitializeNetshRoutingIPNATDumpData() As MyCommandItemCollection
        With InitializeNetshRoutingIPNATDumpData
            ' Count 2 matches ReDim .Item(1), which gives two slots.
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            .Item(0).Index = 0
            .Item(0).DisplayName = "Output To File"
            .Item(0).Switch = ">"
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            ' The file-save browse dialog pairs with the > switch. This item sets no IsRequired,
            ' unlike the parameters of the other lists.
            .Item(0).BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileSave
            .Item(0).AutoQuote = True
            .Item(0).PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 7

            .Item(1).Index = 1
            .Item(1).DisplayName = "Help"
            .Item(1).Switch = "/?"
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
            .Item(1).IsHelpItem = True
            .Item(1).SyntaxPosition = 8
        End With
    End Function
End Module
