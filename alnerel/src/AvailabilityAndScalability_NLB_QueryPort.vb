''' <summary>
''' Builds the option list for an NLB query-port command: a required Port text box, an optional
''' ClusterSpec text box, then the shared remote-control password and UDP port switches. Starting
''' the counter at 1 reserves slots 0 and 1. Port and ClusterSpec fill slots 2 and 3 at positions 3
''' and 4, the shared switches follow at positions 5 and 6, and Count is 4.
''' </summary>
Module AvailabilityAndScalability_NLB_QueryPort
    Public Function InitializeAvailabilityAndScalabilityNLBQueryPortData() As MyCommandItemCollection
        InitializeAvailabilityAndScalabilityNLBQueryPortData = New MyCommandItemCollection
        With InitializeAvailabilityAndScalabilityNLBQueryPortData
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
                .DisplayName = "Port"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = itemPosition
            End With
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = newItem

            newItem = InitializeMyCommandItem()
            itemCounter += 1
            itemPosition += 1
            With newItem
                .Index = itemCounter
                .DisplayName = "ClusterSpec"
                .InputControlType = InputControlTypeEnum.TextBox
                ' ClusterSpec leaves IsRequired at whatever InitializeMyCommandItem sets, unlike
                ' the Port item before it.
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = itemPosition
            End With
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = newItem

            ' The shared switches' Index values are reset here to their own slots, 0 and 1.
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
