''' <summary>
''' Builds the leaf menu for showing a converted peer name: a single required peer name parameter
''' and a help entry. It returns its collection through the function name and advances the shared
''' globalNextSyntaxPosition_ by one, numbering its two items from that value.
''' </summary>
Module P2P_PNRP_Peer_Show_ConvertedName


    Public Function InitializeNetshP2PPNRPPeerShowConvertedNameData() As MyCommandItemCollection
        Dim itm As MyCommandItem
        With InitializeNetshP2PPNRPPeerShowConvertedNameData
            .ExtractDataOfSelectedItemOnly = False

            'This node is the end of the com branch.
            ' This is the node that actually performs the operation we designate the master com branch to perform.
            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            itm = New MyCommandItem
            Dim CountOfItemsAdded As Integer = -1
            globalNextSyntaxPosition_ += 1
            ' With the counter at 20 on entry it becomes 21, so Peer Name takes position 22 and
            ' Help 23.
            Dim itmSynPos As Integer = globalNextSyntaxPosition_

            itm = InitializeMyCommandItem()
            CountOfItemsAdded += 1
            itmSynPos += 1
            itm.Index = CountOfItemsAdded
            itm.DisplayName = "Peer Name"
            itm.Switch = "peername="
            itm.SharedValuesGroupIndex = 48
            itm.InputControlType = InputControlTypeEnum.TextBox
            itm.IsRequired = True
            itm.AutoQuote = True
            itm.ConcatenateTextValueToPrevText = True
            itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            itm.SyntaxPosition = itmSynPos
            ReDim Preserve .Item(CountOfItemsAdded)
            .Item(CountOfItemsAdded) = itm


            ' Help skips InitializeMyCommandItem; its fields are set one by one below and it is
            ' stored last.
            Dim itm_Help As New MyCommandItem

            CountOfItemsAdded += 1
            itmSynPos += 1
            With itm_Help
                .Index = CountOfItemsAdded
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = itmSynPos
            End With
            ReDim Preserve .Item(CountOfItemsAdded)
            .Item(CountOfItemsAdded) = itm_Help

            ' Only indices 0 and 1 were filled, so Count is 2.
            .Count = CountOfItemsAdded + 1
        End With
    End Function


End Module
