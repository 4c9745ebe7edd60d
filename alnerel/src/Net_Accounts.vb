''' <summary>
''' Builds the option list for the Net Accounts command: seven entries, each with a label, a
''' command-line switch, an input control kind, a color group and a SyntaxPosition. Static locals
''' hold the first finished collection, so only the first call runs the With block and every later
''' call gets the stored value back.
''' </summary>
Module Net_Accounts
    Public Function InitializeNetAccountsData() As MyCommandItemCollection
        ' Static locals live for the whole run, so once this flag is True any edit to the
        ' definitions below shows up only on a first call.
        Static hasInitialized As Boolean = False
        Static InitializeNetAccountsDataResult As MyCommandItemCollection
        If Not hasInitialized Then
            With InitializeNetAccountsData
                ' Count must match the ReDim upper bound plus one: ReDim .Item(6) makes slots 0 to
                ' 6, the seven entries Count reports; the -1 selection index lies outside that
                ' range, so nothing starts selected.
                .Count = 7
                ReDim .Item(6)
                .ExtractDataOfSelectedItemOnly = False
                .IsEndOfBranch = True
                .CurrentlySelectedItemIndex = -1
                .ParentName = "Net Accounts"
                ' The five text entries share one pattern: a switch ending in a colon, AutoQuote
                ' and ConcatenateTextValueToPrevText, with SyntaxPosition rising 4 to 8 in item
                ' order.
                With .Item(0)
                    .Index = 0
                    .DisplayName = "Force Log Off"
                    .Switch = "/forcelogoff:"
                    .InputControlType = InputControlTypeEnum.TextBox
                    .AutoQuote = True
                    .ConcatenateTextValueToPrevText = True
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 4
                End With
                ' Force Log Off uses color group 1, and the four password entries below use group
                ' 2.
                With .Item(1)
                    .Index = 1
                    .DisplayName = "Min password Lenth"
                    .Switch = "/minpwlen:"
                    .InputControlType = InputControlTypeEnum.TextBox
                    .AutoQuote = True
                    .ConcatenateTextValueToPrevText = True
                    .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                    .SyntaxPosition = 5
                End With
                With .Item(2)
                    .Index = 2
                    .DisplayName = "Max password Age"
                    .Switch = "/maxpwage:"
                    .InputControlType = InputControlTypeEnum.TextBox
                    .AutoQuote = True
                    .ConcatenateTextValueToPrevText = True
                    .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                    .SyntaxPosition = 6
                End With
                With .Item(3)
                    .Index = 3
                    .DisplayName = "Min password Age"
                    .Switch = "/minpwage:"
                    .InputControlType = InputControlTypeEnum.TextBox
                    .AutoQuote = True
                    .ConcatenateTextValueToPrevText = True
                    .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                    .SyntaxPosition = 7
                End With
                With .Item(4)
                    .Index = 4
                    .DisplayName = "Unique password"
                    .Switch = "/uniquepw:"
                    .InputControlType = InputControlTypeEnum.TextBox
                    .AutoQuote = True
                    .ConcatenateTextValueToPrevText = True
                    .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                    .SyntaxPosition = 8
                End With
                ' Domain is a checkbox with no colon and neither AutoQuote nor concatenation, and
                ' takes the last position, 9.
                With .Item(5)
                    .Index = 5
                    .DisplayName = "Domain"
                    .Switch = "/domain"
                    .InputControlType = InputControlTypeEnum.CheckBox
                    .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                    .SyntaxPosition = 9
                End With
                ' Help sits at SyntaxPosition 2, below every option's 4 to 9, and sets no
                ' InputControlType.
                With .Item(6)
                    .Index = 6
                    .DisplayName = "Help"
                    .Switch = "help"
                    .ExecuteOnDBLClick = True
                    .PermanentBgColor = globalHelpItemBackgroundColoR_
                    .IsHelpItem = True
                    .SyntaxPosition = 2
                End With
            End With ' InitializeNetAccountsData
            hasInitialized = True
            ' Storing the built collection here lets the shared assignment below return it on this
            ' call and on all later ones.
            InitializeNetAccountsDataResult = InitializeNetAccountsData
        End If
        InitializeNetAccountsData = InitializeNetAccountsDataResult
    End Function
End Module
