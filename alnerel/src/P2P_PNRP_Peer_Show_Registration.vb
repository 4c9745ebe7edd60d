''' <summary>
''' Builds the leaf menu for showing registrations: an optional cloud name and a help entry, each
''' appended to the item array at the next index and at the next syntax position counted from the
''' shared globalNextSyntaxPosition_.
''' </summary>
Module P2P_PNRP_Peer_Show_Registration

    Public Function InitializeNetshP2PPNRPPeerShowRegistrationData() As MyCommandItemCollection
        Dim itm As MyCommandItem
        ' The function name acts as its return variable.
        With InitializeNetshP2PPNRPPeerShowRegistrationData
            .ExtractDataOfSelectedItemOnly = False

            'This node is the end of the com branch.
            ' This is the node that actually performs the operation we designate the master com branch to perform.
            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            itm = New MyCommandItem
            Dim CountOfItemsAdded As Integer = -1
            globalNextSyntaxPosition_ += 1
            Dim itmSynPos As Integer = globalNextSyntaxPosition_

            itm = InitializeMyCommandItem()
            CountOfItemsAdded += 1
            itmSynPos += 1
            itm.Index = CountOfItemsAdded
            itm.DisplayName = "Cloud Name"
            itm.Switch = "cloud="
            ' Cloud Name keeps group 47, as in the other peer commands, but is not marked required
            ' here.
            itm.SharedValuesGroupIndex = 47
            itm.InputControlType = InputControlTypeEnum.TextBox
            itm.AutoQuote = True
            itm.ConcatenateTextValueToPrevText = True
            itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            itm.SyntaxPosition = itmSynPos
            ' After this ReDim Preserve the array holds one slot, index 0, and the next ReDim adds
            ' index 1 while keeping this item.
            ReDim Preserve .Item(CountOfItemsAdded)
            .Item(CountOfItemsAdded) = itm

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

            ' Count is 2, one more than the Help item's index.
            .Count = CountOfItemsAdded + 1
        End With
    End Function

End Module
