''' <summary>
''' Builds the option list for an NLB display command from two alternatives: a free-text
''' Cluster(local only) box and an All checkbox that emits the switch all. Unlike the sibling NLB
''' builders, the counter starts at -1, so no slots are reserved. No shared password or port switch
''' is added. The items sit at indexes 0 and 1 with syntax positions 3 and 4, and Count is 2.
''' </summary>
Module AvailabilityAndScalability_NLB_Display
    Public Function InitializeAvailabilityAndScalabilityNLBDisplayData() As MyCommandItemCollection
        InitializeAvailabilityAndScalabilityNLBDisplayData = New MyCommandItemCollection
        With InitializeAvailabilityAndScalabilityNLBDisplayData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim newItem As MyCommandItem
            Dim itemCounter As Integer = -1, itemPosition As Integer = 2

            newItem = InitializeMyCommandItem()
            itemCounter += 1
            itemPosition += 1
            With newItem
                .Index = itemCounter
                .DisplayName = "Cluster(local only)"
                ' Each of the two items lists the other in ExclusiveList: the text box names the
                ' switch text all, and the checkbox names the display name Cluster(local only).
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
                .ExclusiveList = "-Cluster(local only)-"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = itemPosition
            End With
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = newItem

            .Count = itemCounter + 1
        End With
    End Function
End Module
