' Builds a two-item MyCommandItemCollection for the "Netsh IPSecurity Dynamic Show QMPolicy"
' entry, a required Name choice followed by a help item, and returns it through the function name,
' which acts as the implicit return variable.
Option Strict On
Option Explicit On


Module IPSecurity_Dynamic_Show_QMPolicy

    Public Function InitializeNetshIPSecurityDynamicShowQMPolicyData() As MyCommandItemCollection

        With InitializeNetshIPSecurityDynamicShowQMPolicyData
            .Count = 2
            ' A Count of 2 sizes Item to slots 0 and 1, and the -1 set below marks that neither
            ' slot is selected.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPSecurity Dynamic Show QMPolicy"

            Dim tempItem As MyCommandItem

            tempItem = New MyCommandItem
            With tempItem '0
                .Index = 0
                .DisplayName = "Name"
                ' Besides its one-entry "All" choice, this item carries a separate
                ' TextboxOnlySwitch of "name=". The choice value " all" keeps a leading space.
                .TextboxOnlySwitch = "name="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                ReDim .ComboBoxItems.Item(0)
                .ComboBoxItems.Count = 1
                .ComboBoxItems.Item(0).DisplayName = "All"
                .ComboBoxItems.Item(0).Switch = " all"
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(0) = tempItem

            tempItem = New MyCommandItem
            With tempItem '1
                .Index = 1
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' The help item sits at SyntaxPosition 9, after the Name item at 7.
                .SyntaxPosition = 9
            End With
            .Item(1) = tempItem

        End With


    End Function


End Module
