Module IPSecurity_Static_Show_All

    ''' <summary>
    ''' Builds the options offered after "show all". Every item here is optional, so none of them
    ''' carries IsRequired or an exclusion rule.
    ''' </summary>
    Public Function InitializeNetshIPSecurityStaticShowAllData() As MyCommandItemCollection

        With InitializeNetshIPSecurityStaticShowAllData
            .Count = 3 '' Currently we have #3 items within this COMMAND COLLECTION...Please change this info if you have MORE or LESS command items to add to collection.
            ' Gives the array exactly Count slots, numbered 0 to Count - 1. If Count disagrees
            ' with the items set below, slots are left empty or an index goes out of range.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPSecurity Static Show All"   '' Please set the name of the parent Command Item of this data for EM's string syntax value...Otherwise configure it as SELF.

            With .Item(0) ''-------------------------------------------------------------- NOT used as a switch but equals all other text switch info---------------------------
                .Index = 0
                .DisplayName = "Format"
                .Switch = "format="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                .AutoQuote = True
                ' Two choices need an upper bound of 1. ComboBoxItems.Count on the next line must
                ' stay equal to the number of slots.
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                .ComboBoxItems.Item(0).DisplayName = "List"
                .ComboBoxItems.Item(0).Switch = "list"
                .ComboBoxItems.Item(1).DisplayName = "Table"
                .ComboBoxItems.Item(1).Switch = "table"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                ' Options start at 7 because the keywords above take position 6. Help sits at 10
                ' after Wide at 8, so 9 goes unused.
                .SyntaxPosition = 7
            End With

            With .Item(1) ''-------------------------------------------------------------- NOT used as a switch but equals all other text switch info---------------------------
                .Index = 1
                .DisplayName = "Wide"
                .Switch = "wide="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                .AutoQuote = True
                .ComboBoxItems = Declarations.yesNoCombO_
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With

            With .Item(2)
                .Index = 2
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 10
            End With

        End With


    End Function

End Module
