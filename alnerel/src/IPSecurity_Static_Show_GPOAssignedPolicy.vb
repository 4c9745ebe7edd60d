Module IPSecurity_Static_Show_GPOAssignedPolicy

    ''' <summary>
    ''' Options for "show gpoassignedpolicy". There is only an optional Name and Help, so no
    ''' dependency or exclusion rules are set.
    ''' </summary>
    Public Function InitializeNetshIPSecurityStaticShowGPOAssignedPolicyData() As MyCommandItemCollection

        With InitializeNetshIPSecurityStaticShowGPOAssignedPolicyData
            .Count = 2 '' Currently we have #2 items within this COMMAND COLLECTION...Please change this info if you have MORE or LESS command items to add to collection.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPSecurity Static Show GPOAssignedPolicy"   '' Please set the name of the parent Command Item of this data for EM's string syntax value...Otherwise configure it as SELF.

            With .Item(0) ''-------------------------------------------------------------- NOT used as a switch but equals all other text switch info---------------------------
                .Index = 0
                .DisplayName = "Name"
                .Switch = "name="
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                ' Name takes 7 and Help takes 9, so 8 goes unused.
                .SyntaxPosition = 7
            End With


            With .Item(1)
                .Index = 1
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 9
            End With

        End With


    End Function

End Module
