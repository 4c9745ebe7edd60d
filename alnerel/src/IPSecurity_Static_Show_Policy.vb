Module IPSecurity_Static_Show_Policy

    ''' <summary>
    ''' Options for "show policy". Name and All form a two-way choice, and the optional Level,
    ''' Format and Wide follow them.
    ''' </summary>
    Public Function InitializeNetshIPSecurityStaticShowPolicyData() As MyCommandItemCollection

        With InitializeNetshIPSecurityStaticShowPolicyData
            .Count = 6 '' Currently we have #6 items within this COMMAND COLLECTION...Please change this info if you have MORE or LESS command items to add to collection.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPSecurity Static Show Policy"   '' Please set the name of the parent Command Item of this data for EM's string syntax value...Otherwise configure it as SELF.

            With .Item(0) ''-------------------------------------------------------------- NOT used as a switch but equals all other text switch info---------------------------
                .Index = 0
                .DisplayName = "Name"
                .Switch = "name="
                ' Refers only to All, the one other member of the group. The policy options have
                ' no Rule item.
                .DependencyPolicies = "all^14~0"
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                ' "all-" is All's Switch text plus the "-" separator. All lists "name=-" in
                ' return, so the two strings must change together.
                .ExclusiveList = "all-"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With

            With .Item(1) ''-------------------------------------------------------------- NOT used as a switch but equals all other text switch info---------------------------
                .Index = 1
                .DisplayName = "All"
                ' The bare word "all" has no "=" because the check box adds the word alone.
                .Switch = "all"
                .DependencyPolicies = "name=^14~0"
                .InputControlType = Declarations.InputControlTypeEnum.CheckBox
                .AutoQuote = True
                .IsRequired = True
                .ExclusiveList = "name=-"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With

            With .Item(2) ''-------------------------------------------------------------- NOT used as a switch but equals all other text switch info---------------------------
                .Index = 2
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
                ' Level comes before Format and Wide here, at positions 9 to 11. Help at 13 skips
                ' 12.
                .SyntaxPosition = 9
            End With

            With .Item(3) ''-------------------------------------------------------------- NOT used as a switch but equals all other text switch info---------------------------
                .Index = 3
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
                .SyntaxPosition = 10
            End With

            With .Item(4) ''-------------------------------------------------------------- NOT used as a switch but equals all other text switch info---------------------------
                .Index = 4
                .DisplayName = "Wide"
                .Switch = "wide="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                .AutoQuote = True
                .ComboBoxItems = Declarations.yesNoCombO_
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 11
            End With


            With .Item(5)
                .Index = 5
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 13
            End With

        End With


    End Function

End Module
