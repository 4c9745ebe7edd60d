''' <summary>
''' Builds the leaf menu for the unregister step under the Delete branch: required peer name and
''' cloud name parameters followed by a help entry. It returns its collection through the function
''' name and advances the shared globalNextSyntaxPosition_ by one, numbering its own items from that
''' value.
''' </summary>
Module P2P_PNRP_Peer_Delete_Registration


    Public Function InitializeNetshP2PPNRPPeerDeleteRegistrationData() As MyCommandItemCollection
        Dim itm As MyCommandItem
        With InitializeNetshP2PPNRPPeerDeleteRegistrationData
            .ExtractDataOfSelectedItemOnly = False

            'This node is the end of the com branch.
            ' This is the node that actually performs the operation we designate the master com branch to perform.
            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            itm = New MyCommandItem
            Dim CountOfItemsAdded As Integer = -1
            globalNextSyntaxPosition_ += 1
            ' Positions run on from here: with the counter at 5 on entry it becomes 6, Peer Name
            ' gets 7, Cloud Name 8 and Help 9.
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
            ' ReDim Preserve grows the array to CountOfItemsAdded + 1 slots and keeps the items
            ' already stored.
            ReDim Preserve .Item(CountOfItemsAdded)
            .Item(CountOfItemsAdded) = itm

            itm = InitializeMyCommandItem()
            CountOfItemsAdded += 1
            itmSynPos += 1
            itm.Index = CountOfItemsAdded
            itm.DisplayName = "Cloud Name"
            itm.Switch = "cloud="
            itm.SharedValuesGroupIndex = 47
            itm.InputControlType = InputControlTypeEnum.TextBox
            itm.IsRequired = True
            itm.AutoQuote = True
            itm.ConcatenateTextValueToPrevText = True
            itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            itm.SyntaxPosition = itmSynPos
            ReDim Preserve .Item(CountOfItemsAdded)
            .Item(CountOfItemsAdded) = itm


            ' Built with New instead of InitializeMyCommandItem, so it holds only what New and the
            ' fields below give it; it goes last so its position follows every parameter.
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

            ' Three items were added at indices 0 to 2, so Count is 3.
            .Count = CountOfItemsAdded + 1
        End With
    End Function


End Module
