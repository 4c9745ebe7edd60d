''' <summary>
''' Builds the parameter form for showing one interface's IGMP setup: a required interface name and
''' a help switch. The name item takes the NICNames shared values group, the same one the proxy
''' group table and both NAT forms use, and offers the NicName browse dialog.
''' </summary>
Module Routing_IP_IGMP_Show_Interface
  Public Function InitializeNetshRoutingIPIGMPShowInterfaceData() As MyCommandItemCollection
        Dim _IPCommandData As MyCommandItemCollection
        With _IPCommandData
            ' Bound 1 gives two slots, so Count is 2.
            ReDim .Item(1)
            .Count = 2
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            .ParentName = "Netsh routing IGMP Show Interface"

            With .Item(0)
                .Index = 0
                .DisplayName = "Interface Name"
                .Switch = "name="
                ' SHAREADVALUEGROUPINDEXES resolves, because Visual Basic ignores case, to the
                ' enum declared in the NAT add interface module.
                .SharedValuesGroupIndex = SHAREADVALUEGROUPINDEXES.NICNames
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            '***********************************
            With .Item(1)
                .Index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True

                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 18
            End With
            '***********************************
        End With
        Return _IPCommandData
    End Function

 End Module
