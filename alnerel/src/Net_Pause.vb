''' <summary>
''' Builds the option list for the Net Pause command: one required, quoted service name and a help
''' entry. Static locals keep the first finished collection, and later calls return it unchanged.
''' </summary>
Module Net_Pause
    Public Function InitializeNetPauseData() As MyCommandItemCollection
        Static hasInitialized As Boolean = False
        Static InitializeNetPauseDataResult As MyCommandItemCollection
        If Not hasInitialized Then
            With InitializeNetPauseData
                .Count = 2
                ReDim .Item(1)
                .ExtractDataOfSelectedItemOnly = False
                .IsEndOfBranch = True
                .CurrentlySelectedItemIndex = -1
                .ParentName = "Net Pause"
                With .Item(0)
                    .Index = 0
                    .DisplayName = "Service"
                    .InputControlType = InputControlTypeEnum.TextBox
                    ' Service is required and auto-quoted, the same as in the Net Continue list.
                    .IsRequired = True
                    .AutoQuote = True
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 4
                End With
                With .Item(1)
                    .Index = 1
                    .DisplayName = "Help"
                    .Switch = "help"
                    .ExecuteOnDBLClick = True
                    .PermanentBgColor = globalHelpItemBackgroundColoR_
                    .IsHelpItem = True
                    .SyntaxPosition = 2
                End With
            End With ' InitializeNetPauseData
            hasInitialized = True
            InitializeNetPauseDataResult = InitializeNetPauseData
        End If
        InitializeNetPauseData = InitializeNetPauseDataResult
    End Function
End Module
