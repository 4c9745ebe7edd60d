Module IPSecurity_Static_Show_Rule

    ''' <summary>
    ''' Options for "show rule". One of Name, ID, All or Default picks the rules, Policy names the
    ''' owning policy, and Type, Level, Format and Wide follow.
    ''' </summary>
    Public Function InitializeNetshIPSecurityStaticShowRuleData() As MyCommandItemCollection

        With InitializeNetshIPSecurityStaticShowRuleData
            .Count = 10 '' Currently we have #10 items within this COMMAND COLLECTION...Please change this info if you have MORE or LESS command items to add to collection.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPSecurity Static Show Rule"   '' Please set the name of the parent Command Item of this data for EM's string syntax value...Otherwise configure it as SELF.

            With .Item(0) ''-------------------------------------------------------------- NOT used as a switch but equals all other text switch info---------------------------
                .Index = 0
                .DisplayName = "Name"
                .Switch = "name="
                ' Lists the other three selectors by Switch text. Each of the four selectors lists
                ' the other three, so adding a selector means editing all four.
                .DependencyPolicies = "id=^14~0,default^14~0,all^14~0"
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                ' Entries are Switch texts, each ended by "-". Text items keep their "=" (id=) and
                ' check-box items do not (default), so each entry must match the sibling Switch
                ' exactly.
                .ExclusiveList = "all-id=-default-"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With

            With .Item(1) ''-------------------------------------------------------------- NOT used as a switch but equals all other text switch info---------------------------
                .Index = 1
                .DisplayName = "ID"
                .Switch = "id="
                .DependencyPolicies = "name=^14~0,default^14~0,all^14~0"
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .ExclusiveList = "all-name=-default-"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With

            With .Item(2) ''-------------------------------------------------------------- NOT used as a switch but equals all other text switch info---------------------------
                .Index = 2
                .DisplayName = "All"
                .Switch = "all"
                .DependencyPolicies = "name=^14~0,default^14~0,id=^14~0"
                .InputControlType = Declarations.InputControlTypeEnum.CheckBox
                .AutoQuote = True
                .IsRequired = True
                .ExclusiveList = "name=-id=-default-"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With

            With .Item(3) ''-------------------------------------------------------------- NOT used as a switch but equals all other text switch info---------------------------
                .Index = 3
                .DisplayName = "Default"
                ' Default is a bare word set by a check box, like All, so it carries no "=" and no
                ' value.
                .Switch = "default"
                .DependencyPolicies = "name=^14~0,all^14~0,id=^14~0"
                .InputControlType = Declarations.InputControlTypeEnum.CheckBox
                .AutoQuote = True
                .IsRequired = True
                .ExclusiveList = "name=-id=-all-"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 10
            End With

            With .Item(4) ''-------------------------------------------------------------- NOT used as a switch but equals all other text switch info---------------------------
                .Index = 4
                .DisplayName = "Policy"
                .Switch = "policy="
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .AutoQuote = True
                ' Policy is required but appears in no dependency or exclusion string, so it
                ' combines with any of the four selectors.
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 11
            End With

            With .Item(5) ''-------------------------------------------------------------- NOT used as a switch but equals all other text switch info---------------------------
                .Index = 5
                .DisplayName = "Type"
                .Switch = "type="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                ' Two choices need an upper bound of 1. ComboBoxItems.Count must stay at 2 to
                ' match.
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                .ComboBoxItems.Item(0).DisplayName = "Transport"
                .ComboBoxItems.Item(0).Switch = "transport"
                .ComboBoxItems.Item(1).DisplayName = "Tunnel"
                .ComboBoxItems.Item(1).Switch = "tunnel"
                ' Type at 12 sits between Policy and Level. Positions run 7 to 15 with no gap
                ' until Help.
                .SyntaxPosition = 12
            End With

            With .Item(6) ''-------------------------------------------------------------- NOT used as a switch but equals all other text switch info---------------------------
                .Index = 6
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
                .SyntaxPosition = 13
            End With

            With .Item(7) ''-------------------------------------------------------------- NOT used as a switch but equals all other text switch info---------------------------
                .Index = 7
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
                .SyntaxPosition = 14
            End With

            With .Item(8) ''-------------------------------------------------------------- NOT used as a switch but equals all other text switch info---------------------------
                .Index = 8
                .DisplayName = "Wide"
                .Switch = "wide="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                .AutoQuote = True
                .ComboBoxItems = Declarations.yesNoCombO_
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 15
            End With


            With .Item(9)
                .Index = 9
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help at 17 leaves 16 unused after Wide at 15.
                .SyntaxPosition = 17
            End With

        End With


    End Function

End Module
