Module IPSecurity_Static_Show_FilterList

    ''' <summary>
    ''' Options for "show filterlist". The Name/Rule/All group matches the one for filter action,
    ''' and a Resolve DNS yes/no choice is added.
    ''' </summary>
    Public Function InitializeNetshIPSecurityStaticShowFilterListData() As MyCommandItemCollection

        With InitializeNetshIPSecurityStaticShowFilterListData
            ' Count 8 covers indices 0 to 7. Adding an item means raising this number and giving
            ' the new item the next Index.
            .Count = 8 '' Currently we have #8 items within this COMMAND COLLECTION...Please change this info if you have MORE or LESS command items to add to collection.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPSecurity Static Show FilterList"   '' Please set the name of the parent Command Item of this data for EM's string syntax value...Otherwise configure it as SELF.

            With .Item(0) ''-------------------------------------------------------------- NOT used as a switch but equals all other text switch info---------------------------
                .Index = 0
                .DisplayName = "Name"
                .Switch = "name="
                ' Refers to Rule and All by their exact Switch text, "rule=" with its "=" and
                ' "all" without one.
                .DependencyPolicies = "rule=^14~0,all^14~0"
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                ' Uses Switch texts ended by "-". Choosing Name rules out All and Rule, and those
                ' two items list Name in return.
                .ExclusiveList = "all-rule=-"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With

            With .Item(1) ''-------------------------------------------------------------- NOT used as a switch but equals all other text switch info---------------------------
                .Index = 1
                .DisplayName = "Rule"
                .Switch = "rule="
                .DependencyPolicies = "name=^14~0,all^14~0"
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .ExclusiveList = "all-name=-"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With

            With .Item(2) ''-------------------------------------------------------------- NOT used as a switch but equals all other text switch info---------------------------
                .Index = 2
                .DisplayName = "All"
                .Switch = "all"
                ' All depends on the two text selectors. Its own Switch has no "=" because the
                ' check box adds the word alone.
                .DependencyPolicies = "name=^14~0,rule=^14~0"
                .InputControlType = Declarations.InputControlTypeEnum.CheckBox
                .AutoQuote = True
                .IsRequired = True
                .ExclusiveList = "name=-rule=-"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With

            With .Item(3) ''-------------------------------------------------------------- NOT used as a switch but equals all other text switch info---------------------------
                .Index = 3
                .DisplayName = "Level"
                .Switch = "level="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                .ComboBoxItems.Item(0).DisplayName = "Verbose"
                .ComboBoxItems.Item(0).Switch = "verbose"
                .ComboBoxItems.Item(1).DisplayName = "Normal"
                .ComboBoxItems.Item(1).Switch = "normal"
                .SyntaxPosition = 10
            End With

            With .Item(4) ''-------------------------------------------------------------- NOT used as a switch but equals all other text switch info---------------------------
                .Index = 4
                .DisplayName = "Format"
                .Switch = "format="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                .AutoQuote = True
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                .ComboBoxItems.Item(0).DisplayName = "List"
                .ComboBoxItems.Item(0).Switch = "list"
                .ComboBoxItems.Item(1).DisplayName = "Table"
                .ComboBoxItems.Item(1).Switch = "table"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 11
            End With

            With .Item(5) ''-------------------------------------------------------------- NOT used as a switch but equals all other text switch info---------------------------
                .Index = 5
                .DisplayName = "Resolve DNS"
                .Switch = "resolvedns="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                .AutoQuote = True
                ' Takes its choices from Declarations.yesNoCombO_, the same list Wide uses.
                .ComboBoxItems = Declarations.yesNoCombO_
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                ' Resolve DNS comes before Wide, at 12 and 13. Help at 15 leaves 14 unused.
                .SyntaxPosition = 12
            End With

            With .Item(6) ''-------------------------------------------------------------- NOT used as a switch but equals all other text switch info---------------------------
                .Index = 6
                .DisplayName = "Wide"
                .Switch = "wide="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                .AutoQuote = True
                .ComboBoxItems = Declarations.yesNoCombO_
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 13
            End With


            With .Item(7)
                .Index = 7
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 15
            End With

        End With


    End Function

End Module
