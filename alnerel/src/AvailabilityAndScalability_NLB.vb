''' <summary>
''' Builds the top level of the nlb tree as seven items in array order: Help in slot 0, then the
''' command words disable, display, drainstop, ip2mac, params and queryport in slots 1 to 6. Each
''' command word gets its own argument list from a separate builder, called while that item is
''' filled, so those builders run in this same order on every call. Each slot is grown with ReDim
''' Preserve and then filled from InitializeMyCommandItem, so any field not set here keeps the value
''' that function gives.
''' </summary>
Module AvailabilityAndScalability_NLB

    ''' <summary>
    ''' Builds the nlb command list: help and the commands that have their own argument lists.
    ''' With ExtractDataOfSelectedItemOnly set they are alternatives, so every command word takes
    ''' syntax position 2, right after the command root, and each argument list starts at 3.
    ''' </summary>
    Public Function InitializeAvailabilityAndScalabilityNLBData() As MyCommandItemCollection
        ' The function name serves as the return variable. The With block writes straight into the
        ' new collection through it, so there is no local collection and no Return statement, and
        ' whatever the block leaves in place is what the caller receives.
        InitializeAvailabilityAndScalabilityNLBData = New MyCommandItemCollection
        With InitializeAvailabilityAndScalabilityNLBData
            .ExtractDataOfSelectedItemOnly = True
            ' -1 lies below Help's index 0, so no item starts out selected.
            .CurrentlySelectedItemIndex = -1

            Dim itemCounter As Integer = -1
            ' itemPosition is assigned once and never incremented, which is what gives Help and
            ' all six command words the same position 2. itemCounter starts at -1, so the first
            ' increment gives Help index 0.
            Dim itemPosition As Integer = 2

            ' Help
            itemCounter += 1
            ' Growing by one before each store keeps the upper bound equal to itemCounter, so
            ' Index always matches the slot. Query port, the last item, lands in slot 6 with Index
            ' 6.
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = InitializeMyCommandItem()
            .Item(itemCounter).Index = itemCounter
            .Item(itemCounter).DisplayName = "Help"
            .Item(itemCounter).Switch = "/?"
            .Item(itemCounter).ExecuteOnDBLClick = True
            .Item(itemCounter).IsHelpItem = True
            .Item(itemCounter).PermanentBgColor = globalHelpItemBackgroundColoR_
            ' Help comes first in this list and gets no SubCommandsCollection, unlike the six
            ' commands after it.
            .Item(itemCounter).SyntaxPosition = itemPosition

            ' disable
            itemCounter += 1
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = InitializeMyCommandItem()
            .Item(itemCounter).Index = itemCounter
            .Item(itemCounter).DisplayName = "Disable"
            .Item(itemCounter).Description = "disable all traffic handling for the rule whose port range contains the given port"
            .Item(itemCounter).Switch = "disable"
            .Item(itemCounter).SyntaxPosition = itemPosition
            ' The disable argument list is built here and held on this item as a nested
            ' collection. This top level therefore stays at seven entries, however many arguments
            ' each command has.
            .Item(itemCounter).SubCommandsCollection = InitializeAvailabilityAndScalabilityNLBDisableData()

            ' display
            itemCounter += 1
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = InitializeMyCommandItem()
            .Item(itemCounter).Index = itemCounter
            .Item(itemCounter).DisplayName = "Display"
            .Item(itemCounter).Description = "display configuration, event log entries and current state of the cluster"
            .Item(itemCounter).Switch = "display"
            ' Display, Drain stop and Parameters set ExecuteOnDBLClick. Disable, IP to MAC and
            ' Query port leave that field as InitializeMyCommandItem set it.
            .Item(itemCounter).ExecuteOnDBLClick = True
            .Item(itemCounter).SyntaxPosition = itemPosition
            .Item(itemCounter).SubCommandsCollection = InitializeAvailabilityAndScalabilityNLBDisplayData()

            ' drainstop
            itemCounter += 1
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = InitializeMyCommandItem()
            .Item(itemCounter).Index = itemCounter
            .Item(itemCounter).DisplayName = "Drain stop"
            .Item(itemCounter).Description = "finish the existing connections, then stop cluster operations"
            .Item(itemCounter).Switch = "drainstop"
            .Item(itemCounter).ExecuteOnDBLClick = True
            .Item(itemCounter).SyntaxPosition = itemPosition
            .Item(itemCounter).SubCommandsCollection = InitializeAvailabilityAndScalabilityNLBDrainStopData()

            ' ip2mac
            itemCounter += 1
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = InitializeMyCommandItem()
            .Item(itemCounter).Index = itemCounter
            .Item(itemCounter).DisplayName = "IP to MAC"
            .Item(itemCounter).Description = "display the MAC address of the given cluster"
            .Item(itemCounter).Switch = "ip2mac"
            .Item(itemCounter).SyntaxPosition = itemPosition
            .Item(itemCounter).SubCommandsCollection = InitializeAvailabilityAndScalabilityNLBIP2MacData()

            ' params
            itemCounter += 1
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = InitializeMyCommandItem()
            .Item(itemCounter).Index = itemCounter
            .Item(itemCounter).DisplayName = "Parameters"
            .Item(itemCounter).Description = "display the configuration parameters of the cluster"
            .Item(itemCounter).Switch = "params"
            .Item(itemCounter).ExecuteOnDBLClick = True
            .Item(itemCounter).SyntaxPosition = itemPosition
            .Item(itemCounter).SubCommandsCollection = InitializeAvailabilityAndScalabilityNLBParametersData()

            ' queryport
            itemCounter += 1
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter) = InitializeMyCommandItem()
            .Item(itemCounter).Index = itemCounter
            .Item(itemCounter).DisplayName = "Query port"
            .Item(itemCounter).Description = "display the state of the port rule that contains the given port"
            .Item(itemCounter).Switch = "queryport"
            .Item(itemCounter).SyntaxPosition = itemPosition
            .Item(itemCounter).SubCommandsCollection = InitializeAvailabilityAndScalabilityNLBQueryPortData()

            ' itemCounter ends at 6, so Count is 7.
            .Count = itemCounter + 1
        End With
    End Function

End Module
