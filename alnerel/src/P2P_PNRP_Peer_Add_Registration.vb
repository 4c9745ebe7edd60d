''' <summary>
''' Builds the leaf menu for the register step under the Add branch: peer name, cloud name and
''' comment parameters, followed by a help entry. The Add module stores the returned collection as
''' the SubCommandsCollection of its Registration item. Each call moves the shared
''' globalNextSyntaxPosition_ forward by one and numbers its own items from that value, so the order
''' in which the command tree is built changes the positions recorded.
''' </summary>
Module P2P_PNRP_Peer_Add_Registration


    Public Function InitializeNetshP2PPNRPPeerAddRegistrationData() As MyCommandItemCollection
        Dim itm As MyCommandItem
        ' The function name is the implicit return variable, so everything set inside this With
        ' block is what the caller receives.
        With InitializeNetshP2PPNRPPeerAddRegistrationData
            .ExtractDataOfSelectedItemOnly = False

            'This node is the end of the com branch.
            ' This is the node that actually performs the operation we designate the master com branch to perform.
            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            itm = New MyCommandItem
            ' Starts at -1 so that the first increment gives index 0; after each item is added it
            ' holds that item's index.
            Dim CountOfItemsAdded As Integer = -1
            ' Example: if the shared counter is 10 on entry it becomes 11, and the items below
            ' take positions 12, 13 and 14, with 15 for Help; the counter itself is not advanced
            ' past 11 here.
            globalNextSyntaxPosition_ += 1
            Dim itmSynPos As Integer = globalNextSyntaxPosition_

            itm = InitializeMyCommandItem()
            CountOfItemsAdded += 1
            itmSynPos += 1
            itm.Index = CountOfItemsAdded
            itm.DisplayName = "Peer Name"
            itm.Switch = "peername="
            ' Group 48 is also given to the Peer Name items of the other peer commands in this
            ' document.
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
            ' Unlike the two names above, Comment is not marked required.
            itm.DisplayName = "Comment"
            itm.Switch = "comment="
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

            ' Count is one more than the last index, so 4 here.
            .Count = CountOfItemsAdded + 1
        End With
    End Function


End Module
