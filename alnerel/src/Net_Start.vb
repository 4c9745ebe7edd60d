Module Net_Start
    Public Function InitializeNetStartData() As MyCommandItemCollection
        ' The collection is built on the first call only; later calls return the same static
        ' value.
        Static objectInitialized As Boolean = False
        Static objectToReturn As MyCommandItemCollection 'make objectToReturn static so it doesn't need to be initialized next time

        If Not objectInitialized Then

            With objectToReturn
                .Count = 2
                ReDim .Item(.Count - 1)
                .ExtractDataOfSelectedItemOnly = False
                .IsEndOfBranch = True
                .CurrentlySelectedItemIndex = -1
                .ParentName = "Net Start"

                'net start Service
                .Item(0).Index = 0
                .Item(0).DisplayName = "Service"
                .Item(0).InputControlType = InputControlTypeEnum.TextBox
                .Item(0).AutoQuote = True
                .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Not required, unlike Service in Net Stop.
                .Item(0).SyntaxPosition = 4

                'print help
                .Item(1).Index = 1
                .Item(1).DisplayName = "Help"
                .Item(1).Switch = "help"
                .Item(1).ExecuteOnDBLClick = True
                .Item(1).PermanentBgColor = globalHelpItemBackgroundColoR_
                .Item(1).IsHelpItem = True
                .Item(1).SyntaxPosition = 2

            End With

            ' Set only after the With block has filled every field. If the build throws partway,
            ' the flag stays False and the next call builds again.
            objectInitialized = True
        End If
        'Else don't need to do anything since static variable objectToReturn already has the values

        Return objectToReturn
    End Function
End Module
