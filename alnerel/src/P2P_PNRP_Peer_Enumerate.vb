''' <summary>
''' Builds the leaf menu for enumerating peer names: required peer name and cloud name, an optional
''' maximum-results value, and a help entry last. The items are appended one by one into a growing
''' array, each taking the next index and the next syntax position counted from the shared
''' globalNextSyntaxPosition_, which this call advances by one.
''' </summary>
Module P2P_PNRP_Peer_Enumerate


    Public Function InitializeNetshP2PPNRPPeerEnumerateData() As MyCommandItemCollection
        Dim itm As MyCommandItem
        ' The function name is the implicit return variable, so everything set inside this With
        ' block is what the caller receives.
        With InitializeNetshP2PPNRPPeerEnumerateData
            .ExtractDataOfSelectedItemOnly = False

            'This node is the end of the com branch.
            ' This is the node that actually performs the operation we designate the master com branch to perform.
            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            itm = New MyCommandItem
            Dim CountOfItemsAdded As Integer = -1
            ' Only this single increment of the shared counter persists after the call; the items'
            ' positions are kept in the local itmSynPos.
            globalNextSyntaxPosition_ += 1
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
            ' Maximum Results sets neither IsRequired nor AutoQuote, unlike the two name items,
            ' and has no shared values group.
            itm.DisplayName = "Maximum Results"
            itm.Switch = "maxresults="
            itm.InputControlType = InputControlTypeEnum.TextBox
            itm.ConcatenateTextValueToPrevText = True
            itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            itm.SyntaxPosition = itmSynPos
            ReDim Preserve .Item(CountOfItemsAdded)
            .Item(CountOfItemsAdded) = itm

            ' Help gets the help background colour and IsHelpItem, which set it apart from the
            ' parameter items that use group 1's colour.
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

            ' Indices 0 to 3 were used, so Count is 4.
            .Count = CountOfItemsAdded + 1
        End With
    End Function


End Module
