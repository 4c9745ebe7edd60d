''' <summary>
''' Builds the option list for the Net Computer command: a required computer name, a required add or
''' delete choice, and a help entry. Like the other cached builders, Static locals keep the first
''' finished collection and every later call returns it without rebuilding the three entries.
''' </summary>
Module Net_Computer
    Public Function InitializeNetComputerData() As MyCommandItemCollection
        Static hasInitialized As Boolean = False
        Static InitializeNetComputerDataResult As MyCommandItemCollection
        If Not hasInitialized Then
            With InitializeNetComputerData
                .Count = 3
                ReDim .Item(2)
                .ExtractDataOfSelectedItemOnly = False
                .IsEndOfBranch = True
                .CurrentlySelectedItemIndex = -1
                .ParentName = "Net Computer"
                With .Item(0)
                    .Index = 0
                    .DisplayName = "Computer Name"
                    ' This entry sets no Switch, so it carries only the quoted text the user
                    ' types, at position 4.
                    .InputControlType = InputControlTypeEnum.TextBox
                    .AutoQuote = True
                    .IsRequired = True
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 4
                End With
                With .Item(1)
                    .Index = 1
                    .DisplayName = "Add/Delete"
                    ' The entry's own Switch is empty; the switch text lives on the two combo
                    ' choices, "/add" and "/del", and the ReDim bound of 1 matches their Count of
                    ' 2.
                    .Switch = ""
                    .IsRequired = True
                    .InputControlType = InputControlTypeEnum.ComboBox
                    .ComboBoxItems.Count = 2
                    ReDim .ComboBoxItems.Item(1)
                    .ComboBoxItems.Item(0).DisplayName = "Add"
                    .ComboBoxItems.Item(0).Switch = "/add"
                    .ComboBoxItems.Item(1).DisplayName = "Delete"
                    .ComboBoxItems.Item(1).Switch = "/del"
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 5
                End With
                With .Item(2)
                    .Index = 2
                    .DisplayName = "Help"
                    .Switch = "help"
                    ' The help entry takes SyntaxPosition 2, ahead of the name at 4 and the choice
                    ' at 5.
                    .ExecuteOnDBLClick = True
                    .PermanentBgColor = globalHelpItemBackgroundColoR_
                    .IsHelpItem = True
                    .SyntaxPosition = 2
                End With
            End With ' InitializeNetComputerData
            hasInitialized = True
            InitializeNetComputerDataResult = InitializeNetComputerData
        End If
        InitializeNetComputerData = InitializeNetComputerDataResult
    End Function
End Module
