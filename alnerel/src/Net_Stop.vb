Module Net_Stop
    Public Function InitializeNetStopData() As MyCommandItemCollection
        Static objectToReturn As MyCommandItemCollection 'make objectToReturn static so it doesn't need to be initialized next time
        Static objectInitialized As Boolean = False

        If Not objectInitialized Then

            ' Built once; later calls skip this block and return the stored value.
            With objectToReturn
                .Count = 2
                ReDim .Item(.Count - 1)
                .ExtractDataOfSelectedItemOnly = False
                .IsEndOfBranch = True
                .CurrentlySelectedItemIndex = -1
                .ParentName = "Net Stop"


                'net stop Service
                .Item(0).Index = 0
                .Item(0).DisplayName = "Service"
                .Item(0).InputControlType = InputControlTypeEnum.TextBox
                ' Required here, unlike the optional Service in Net Start.
                .Item(0).IsRequired = True
                .Item(0).AutoQuote = True
                .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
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

            ' Flag set last so that a partial build is never treated as done.
            objectInitialized = True
        End If
        'Else don't need to do anything since static variable objectToReturn already has the values

        Return objectToReturn

    End Function
End Module
