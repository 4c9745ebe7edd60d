''' <summary>
''' Builds the option list for an NLB drain-stop command: one optional ClusterSpec text box plus the
''' shared remote-control password and UDP port switches. Because the counter starts at 1,
''' ClusterSpec lands in slot 2 at position 3. Slots 0 and 1 receive the shared switches afterwards,
''' at positions 4 and 5, giving Count 3.
''' </summary>
Module AvailabilityAndScalability_NLB_DrainStop
    Public Function InitializeAvailabilityAndScalabilityNLBDrainStopData() As MyCommandItemCollection
        InitializeAvailabilityAndScalabilityNLBDrainStopData = New MyCommandItemCollection
        With InitializeAvailabilityAndScalabilityNLBDrainStopData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim newItem As MyCommandItem
            Dim itemCounter As Integer = 1, itemPosition As Integer = 2

            newItem = InitializeMyCommandItem()
            itemCounter += 1
            itemPosition += 1
            With newItem
                .Index = itemCounter
                .DisplayName = "ClusterSpec"
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = itemPosition
            End With
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = newItem

            ' Slots 0 and 1 are filled only after the ReDim has sized the array to three entries.
            itemPosition += 1
            .Item(0) = InitializeNlbPasswordSharedSwitchData()
            .Item(0).Index = 0
            .Item(0).SyntaxPosition = itemPosition

            itemPosition += 1
            .Item(1) = InitializeNlbPortSharedSwitchData()
            .Item(1).Index = 1
            .Item(1).SyntaxPosition = itemPosition

            .Count = itemCounter + 1
        End With
    End Function
End Module
