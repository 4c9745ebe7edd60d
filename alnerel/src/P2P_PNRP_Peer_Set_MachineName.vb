''' <summary>
''' Builds the leaf menu for the machine name settings under the Set branch: a required peer name
''' given with the name= switch, two choice lists for publishing and automatic publication, and a
''' help entry. Each choice list is filled through IncrementComboIndex and SetComboBoxData, and
''' positions are numbered from the shared globalNextSyntaxPosition_, which is advanced by one per
''' call.
''' </summary>
Module P2P_PNRP_Peer_Set_MachineName


    Public Function InitializeNetshP2PPNRPPeerSetMachineNameData() As MyCommandItemCollection

        Dim itm As MyCommandItem
        With InitializeNetshP2PPNRPPeerSetMachineNameData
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
            itm.DisplayName = "Peer Name"
            ' The switch here is name=, not the peername= used by the other peer commands, though
            ' the item keeps group 48.
            itm.Switch = "name="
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
            itm.DisplayName = "Publish"
            itm.Switch = "publish="
            itm.InputControlType = InputControlTypeEnum.ComboBox
            ' IncrementComboIndex(True, True) runs before each combo's entries; each
            ' SetComboBoxData then receives the result of an IncrementComboIndex(False, False)
            ' call made as its argument, so the order of these lines decides which value each
            ' entry is given.
            Call IncrementComboIndex(True, True)
            ' Each entry is given two texts, here differing only in case, and an index.
            Call SetComboBoxData(itm.ComboBoxItems, "Start", "start", IncrementComboIndex(False, False))
            Call SetComboBoxData(itm.ComboBoxItems, "Stop", "stop", IncrementComboIndex(False, False))
            itm.ConcatenateTextValueToPrevText = True
            itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            itm.SyntaxPosition = itmSynPos
            ReDim Preserve .Item(CountOfItemsAdded)
            .Item(CountOfItemsAdded) = itm

            itm = InitializeMyCommandItem()
            CountOfItemsAdded += 1
            itmSynPos += 1
            itm.Index = CountOfItemsAdded
            itm.DisplayName = "Automatic Publication"
            itm.Switch = "autopublish="
            itm.InputControlType = InputControlTypeEnum.ComboBox
            ' Same call order as Publish: the (True, True) call first, then one (False, False)
            ' call per entry, Enable before Disable.
            Call IncrementComboIndex(True, True)
            Call SetComboBoxData(itm.ComboBoxItems, "Enable", "enable", IncrementComboIndex(False, False))
            Call SetComboBoxData(itm.ComboBoxItems, "Disable", "disable", IncrementComboIndex(False, False))
            ' The two combo items set neither IsRequired nor AutoQuote.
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

            ' Four items at indices 0 to 3 give a Count of 4.
            .Count = CountOfItemsAdded + 1
        End With
    End Function


End Module
