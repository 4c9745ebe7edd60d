''' <summary>
''' Builds the parameter form for showing the IGMP group table: a required index field, an optional
''' refresh rate, and a help switch. The collection is flagged as the end of its branch and sets
''' ExtractDataOfSelectedItemOnly to False, unlike the menus above it. SyntaxPosition rises 7, 8, 9
''' in item order.
''' </summary>
Module Routing_IP_IGMP_Show_GroupTable
	Public Function InitializeNetshRoutingIPIGMPShowGroupTableData() As MyCommandItemCollection
        Dim _IPCommandData As MyCommandItemCollection
        With _IPCommandData
            ' ReDim with bound 2 allocates three slots, 0 to 2, matching Count = 3.
            ReDim .Item(2)
            .Count = 3
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            .ParentName = "Netsh routing IP IGMP Show GroupTable"

            With .Item(0)
                .Index = 0
                .DisplayName = "Index"
                .Switch = "index="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            '***********************************
            With .Item(1)
                .Index = 1
                .DisplayName = "Refresh Rate"
                .Switch = "rr="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                ' Refresh rate sets no IsRequired, so of the two inputs only index must be given.
                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With
            '***********************************
            With .Item(2)
                .Index = 2
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True

                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 9
            End With
            '***********************************
        End With
        Return _IPCommandData
    End Function

End Module
