Module IPSecurity_Static_Show_FilterAction

    ''' <summary>
    ''' Options for "show filteraction". Name, Rule and All form one group of selectors, and Level,
    ''' Format and Wide follow them.
    ''' </summary>
    Public Function InitializeNetshIPSecurityStaticShowFilterActionData() As MyCommandItemCollection

        With InitializeNetshIPSecurityStaticShowFilterActionData
            .Count = 7 '' Currently we have #7 items within this COMMAND COLLECTION...Please change this info if you have MORE or LESS command items to add to collection.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPSecurity Static Show FilterAction"   '' Please set the name of the parent Command Item of this data for EM's string syntax value...Otherwise configure it as SELF.

            With .Item(0) ''-------------------------------------------------------------- NOT used as a switch but equals all other text switch info---------------------------
                .Index = 0
                .DisplayName = "Name"
                .Switch = "name="
                ' Names the other two members of the Name/Rule/All group by their Switch text.
                ' These strings must stay equal to the sibling Switch values.
                .DependencyPolicies = "rule=^14~0,all^14~0"
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                ' Each entry is a sibling Switch text ended by "-". Name excludes All and Rule,
                ' and the Rule and All items list the mirror pairs.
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
                ' There is no "=" because All is a bare word set by a check box, unlike the text
                ' options that carry a value.
                .Switch = "all"
                ' Renaming any Switch in the group means editing the DependencyPolicies and
                ' ExclusiveList strings of the other two items as well.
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
                ' The combo list here is filled after the colour is set, unlike in Format. The
                ' order of assignments inside a With block has no effect.
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                .ComboBoxItems.Item(0).DisplayName = "Verbose"
                .ComboBoxItems.Item(0).Switch = "verbose"
                .ComboBoxItems.Item(1).DisplayName = "Normal"
                .ComboBoxItems.Item(1).Switch = "normal"
                ' Positions 7 to 12 follow the item order. Help jumps to 14, so 13 goes unused.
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
                .DisplayName = "Wide"
                .Switch = "wide="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                .AutoQuote = True
                .ComboBoxItems = Declarations.yesNoCombO_
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 12
            End With


            With .Item(6)
                .Index = 6
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 14
            End With

        End With


    End Function

End Module
