''' <summary>
''' Builds the option list for an NLB parameters command: a Cluster text box and an All checkbox
''' that name each other in their ExclusiveList, then the shared remote-control password and UDP
''' port switches. The counter starts at 1 to keep slots 0 and 1 for the shared switches. Cluster
''' and All take slots 2 and 3 at positions 3 and 4, the shared switches take positions 5 and 6, and
''' Count is 4.
''' </summary>
Module AvailabilityAndScalability_NLB_Parameters
    Public Function InitializeAvailabilityAndScalabilityNLBParametersData() As MyCommandItemCollection
        InitializeAvailabilityAndScalabilityNLBParametersData = New MyCommandItemCollection
        With InitializeAvailabilityAndScalabilityNLBParametersData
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
                .DisplayName = "Cluster"
                ' Cluster is not marked required here. Its ExclusiveList refers to the all switch,
                ' and the checkbox's list refers back to -Cluster-, which ties the pair together
                ' through these lists.
                .ExclusiveList = "all-"
                .InputControlType = InputControlTypeEnum.TextBox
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
                .DisplayName = "All"
                .Switch = "all"
                .ExclusiveList = "-Cluster-"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = itemPosition
            End With
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = newItem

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
