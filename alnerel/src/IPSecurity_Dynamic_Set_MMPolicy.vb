''' <summary>
''' Fills the six-entry parameter list for the main mode policy node, the sibling at index 1 beside
''' the config node, reached through the fixed child indexes 9, 1, 3 and 1 under the tree entry
''' parentIndeX_. Five text-box entries carry switches ending in = at SyntaxPosition 7 to 11, and a
''' help entry follows at 12. The list is marked as the end of its branch, and Nothing is returned
''' because the tree is filled in place.
''' </summary>
Module IPSecurity_Dynamic_Set_MMPolicy

    Public Function InitializeNetshIPSecurityDynamicSetMMPolicyData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        '=================================================================================================================================
        '==========  INITIALIZES THE SUB COMMANDS FOR 'ipsecurity dynamic set mmpolicy'  ===============================================
        '=================================================================================================================================

        '================================================================================
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).SubCommandsCollection '~~~~~~~~~~~~
            ' Count is set before the ReDim here, the reverse of the config list; neither line
            ' reads the other, but 6 and the upper bound 5 must stay in step.
            .Count = 6 '###############################################################################################################################
            ReDim .Item(5)
            ' This flag is False here and the positions below rise, unlike the config list, where
            ' the flag is True and every entry shares position 7.
            .ExtractDataOfSelectedItemOnly = False
            ' IsEndOfBranch is True, and no initializer is called for any entry, so nothing deeper
            ' is built under this list.
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPSecurity Dynamic Set MMPolicy"

            '--------------------------------------------------------------------------------------
            .Item(0).Index = 0
            .Item(0).DisplayName = "Name"
            .Item(0).Switch = "name="
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).AutoQuote = True
            ' Name is the only entry marked required; the other four switches are left optional.
            .Item(0).IsRequired = True
            .Item(0).ConcatenateTextValueToPrevText = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Positions climb by one per entry, from 7 for name= to 11 for mmsecmethods=.
            .Item(0).SyntaxPosition = 7

            .Item(1).Index = 1
            .Item(1).DisplayName = "Quick Modes Per Main Mode"
            .Item(1).Switch = "qmpermm="
            .Item(1).InputControlType = InputControlTypeEnum.TextBox
            .Item(1).AutoQuote = True
            .Item(1).ConcatenateTextValueToPrevText = True
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).SyntaxPosition = 8

            .Item(2).Index = 2
            .Item(2).DisplayName = "MM Life Time (Minutes)"
            .Item(2).Switch = "mmlifetime="
            .Item(2).InputControlType = InputControlTypeEnum.TextBox
            .Item(2).AutoQuote = True
            .Item(2).ConcatenateTextValueToPrevText = True
            .Item(2).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(2).SyntaxPosition = 9

            .Item(3).Index = 3
            .Item(3).DisplayName = "Soft SA Expiration Time (Minutes)"
            .Item(3).Switch = "softsaexpirationtime="
            .Item(3).InputControlType = InputControlTypeEnum.TextBox
            .Item(3).AutoQuote = True
            .Item(3).ConcatenateTextValueToPrevText = True
            .Item(3).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(3).SyntaxPosition = 10

            .Item(4).Index = 4
            .Item(4).DisplayName = "MM Security Methods"
            .Item(4).Switch = "mmsecmethods="
            .Item(4).InputControlType = InputControlTypeEnum.TextBox
            .Item(4).AutoQuote = True
            .Item(4).ConcatenateTextValueToPrevText = True
            .Item(4).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(4).SyntaxPosition = 11


            '================================================================================
            '- INSERT HELP FOR THIS ITEM ---------------------------------------------------

            .Item(5).Index = 5
            .Item(5).DisplayName = "Help"
            .Item(5).Switch = "?"
            .Item(5).ExecuteOnDBLClick = True
            ' Only the help entry takes the help colour and IsHelpItem, and it sits at 12, one
            ' past the last switch.
            .Item(5).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(5).IsHelpItem = True
            .Item(5).SyntaxPosition = 12

        End With '##########################################################################
        '================================================================================

        Return Nothing

    End Function


End Module
