''' <summary>
''' Builds the parameter form for the IGMP group table of a remote access client interface. The
''' client is picked by index: the first item is a required index text box with no shared values
''' group or browse dialog. It is followed by an optional refresh rate and help, at SyntaxPosition
''' 7, 8 and 9.
''' </summary>
Module Routing_IP_IGMP_Show_RASGroupTable
  Public Function InitializeNetshRoutingIPIGMPShowRASGroupTableData() As MyCommandItemCollection
        Dim _IPCommandData As MyCommandItemCollection
        With _IPCommandData
            ' ReDim with bound 2 gives three slots for Count = 3; without Preserve it allocates a
            ' new array on each call.
            ReDim .Item(2)
            .Count = 3
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            .ParentName = "Netsh routing IP IGMP Show RASGroupTable"

            With .Item(0)
                .Index = 0
                .DisplayName = "Index"
                .Switch = "index="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                ' Index is the only required field of the form.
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
                ' IsHelpItem and the help colour set this item apart from the two inputs, which
                ' share the group 1 colour.
                .IsHelpItem = True
                .SyntaxPosition = 9
            End With
            '***********************************
        End With
        Return _IPCommandData
    End Function

End Module
