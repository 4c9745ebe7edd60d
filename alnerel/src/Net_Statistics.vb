Module Net_Statistics
    Public Function InitializeNetStatisticsData() As MyCommandItemCollection
        Static objectToReturn As MyCommandItemCollection 'make objectToReturn static so it doesn't need to be initialized next time
        Static objectInitialized As Boolean = False 'vb initializes bool to false automatically so can just say "Dim objectInitialized as Boolean" in previous line, but I like to "Dim objectInitialized as Boolean = False"

        If Not objectInitialized Then 'if object not initialized, initialize it now and flag it as being initialized

            ' objectToReturn is never assigned New; the With block fills its fields in place on
            ' the first call.
            With objectToReturn
                .Count = 2
                ReDim .Item(.Count - 1)
                .ExtractDataOfSelectedItemOnly = False
                .IsEndOfBranch = True
                .CurrentlySelectedItemIndex = -1
                .ParentName = "Net Statistics"

                'net statistics server or workstation "Service" 
                .Item(0).Index = 0
                .Item(0).DisplayName = "Service"
                ' The ComboBox limits the service to the two values listed, and Switch holds the
                ' lowercase word for the command line.
                .Item(0).InputControlType = InputControlTypeEnum.ComboBox
                .Item(0).ComboBoxItems.Count = 2
                ' Count must be set first, because the ReDim upper bound is Count - 1 = 1, giving
                ' ComboBoxItems(0) and (1).
                ReDim .Item(0).ComboBoxItems.Item(.Item(0).ComboBoxItems.Count - 1)
                .Item(0).ComboBoxItems.Item(0).DisplayName = "Server"
                .Item(0).ComboBoxItems.Item(0).Switch = "server"
                .Item(0).ComboBoxItems.Item(1).DisplayName = "Workstation"
                .Item(0).ComboBoxItems.Item(1).Switch = "workstation"
                .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' The service is not required, so the list can run with help alone or with no
                ' option.
                .Item(0).SyntaxPosition = 4


                'net statistics help
                .Item(1).Index = 1
                .Item(1).DisplayName = "Help"
                .Item(1).Switch = "help"
                .Item(1).ExecuteOnDBLClick = True
                .Item(1).PermanentBgColor = globalHelpItemBackgroundColoR_
                .Item(1).IsHelpItem = True
                .Item(1).SyntaxPosition = 2

            End With

            ' Set only after the build completes, so a failed first build is retried on the next
            ' call.
            objectInitialized = True
        End If
        'Else don't need to do anything since static variable objectToReturn already has the values

        Return objectToReturn 'return the object (either it was just initialized or it was already initialized the last time executed in which case return it as well)
    End Function
End Module
