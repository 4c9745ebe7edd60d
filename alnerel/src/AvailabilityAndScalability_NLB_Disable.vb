''' <summary>
''' Builds the option list for an NLB disable command: two required text inputs, PortSpec and
''' ClusterSpec, followed by the shared remote-control password and UDP port switches. The counter
''' starts at 1, which reserves slots 0 and 1 for the two shared switches. Those switches are placed
''' only after the array has been grown to slot 3. The result has Count 4, with syntax positions
''' running from 3 to 6.
''' </summary>
Module AvailabilityAndScalability_NLB_Disable
    Public Function InitializeAvailabilityAndScalabilityNLBDisableData() As MyCommandItemCollection
        InitializeAvailabilityAndScalabilityNLBDisableData = New MyCommandItemCollection
        With InitializeAvailabilityAndScalabilityNLBDisableData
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
                .DisplayName = "PortSpec"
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
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = itemPosition
            End With
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = newItem

            ' The shared switches take the next positions after this command's own items, 5 and 6
            ' here. This replaces the SyntaxPosition 2 and Index 0 that their initializers set.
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
