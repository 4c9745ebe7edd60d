''' <summary>
''' Builds the leaf menu for resolving a peer name: a required peer name, a cloud name that is not
''' marked required, and a help entry. Like the other leaf menus, it grows its item array one entry
''' at a time and numbers positions from the shared globalNextSyntaxPosition_, which it moves
''' forward by one per call.
''' </summary>
Module P2P_PNRP_Peer_Resolve


    Public Function InitializeNetshP2PPNRPPeerResolveData() As MyCommandItemCollection
        Dim itm As MyCommandItem
        With InitializeNetshP2PPNRPPeerResolveData
            .ExtractDataOfSelectedItemOnly = False

            'This node is the end of the com branch.
            ' This is the node that actually performs the operation we designate the master com branch to perform.
            .IsEndOfBranch = True

            ' -1 lies below the first valid index 0, so no item starts out selected.
            .CurrentlySelectedItemIndex = -1

            itm = New MyCommandItem
            Dim CountOfItemsAdded As Integer = -1
            globalNextSyntaxPosition_ += 1
            Dim itmSynPos As Integer = globalNextSyntaxPosition_

            itm = InitializeMyCommandItem()
            CountOfItemsAdded += 1
            itmSynPos += 1
            itm.Index = CountOfItemsAdded
            itm.DisplayName = "Peer Name"
            itm.Switch = "peername="
            ' Peer Name and Cloud Name keep groups 48 and 47, the same numbers given to these
            ' fields in the other peer commands.
            itm.SharedValuesGroupIndex = 48
            itm.InputControlType = InputControlTypeEnum.TextBox
            itm.IsRequired = True
            itm.AutoQuote = True
            itm.ConcatenateTextValueToPrevText = True
            itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            itm.SyntaxPosition = itmSynPos
            ReDim Preserve .Item(CountOfItemsAdded)
            .Item(CountOfItemsAdded) = itm

            itm = InitializeMyCommandItem()
            CountOfItemsAdded += 1
            itmSynPos += 1
            itm.Index = CountOfItemsAdded
            itm.DisplayName = "Cloud Name"
            itm.Switch = "cloud="
            itm.SharedValuesGroupIndex = 47
            ' Cloud Name here omits IsRequired, while Add, Delete and Enumerate set it for the
            ' same switch.
            itm.InputControlType = InputControlTypeEnum.TextBox
            itm.AutoQuote = True
            itm.ConcatenateTextValueToPrevText = True
            itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            itm.SyntaxPosition = itmSynPos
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

            ' Count is 3: Peer Name, Cloud Name and Help at indices 0 to 2.
            .Count = CountOfItemsAdded + 1
        End With
    End Function


End Module
