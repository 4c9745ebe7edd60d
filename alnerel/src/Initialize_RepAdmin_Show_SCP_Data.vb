' Builds and returns the nine-entry option list for the RepAdmin show-SCP command, using the same
' entry layout as the show-backup builder. In this builder the DSA_List picker is not marked
' required, and the help switch is "/help:showscp". Entries are created one at a time, filled in a
' With block, and appended by widening Item at the running counter, so every Index matches its
' slot. Syntax positions run on from globalNextSyntaxPosition_, which this code only reads.
Option Explicit On
Module Initialize_RepAdmin_Show_SCP_Data
    ''' <summary>
    ''' Needs no arguments and depends only on module-level globals, so every call yields a new
    ''' collection with identical contents.
    ''' </summary>
    Public Function InitializeRepAdminShowSCPData() As MyCommandItemCollection

        Dim tmpRepAdminShowSCPSyntax As New MyCommandItemCollection
        tmpRepAdminShowSCPSyntax.ExtractDataOfSelectedItemOnly = False
        tmpRepAdminShowSCPSyntax.IsEndOfBranch = True
        ' -1 is below slot 0, so nothing is selected until the user picks an entry.
        tmpRepAdminShowSCPSyntax.CurrentlySelectedItemIndex = -1

        Dim tmpCommandItem As New MyCommandItem
        Dim helpCommandItem As MyCommandItem
        ' Begins at -1 so the first increment gives index 0 and the help entry ends at index 8.
        Dim tmpCounter As Integer = -1
        ' Increased before each entry, so the eight option entries take base + 1 through base + 8.
        Dim tmpSyntaxPosition As Integer = globalNextSyntaxPosition_

        ' A new InitializeMyCommandItem result per entry keeps earlier settings from leaking into
        ' this one.
        tmpCommandItem = InitializeMyCommandItem()
        tmpCounter += 1
        tmpSyntaxPosition += 1
        With tmpCommandItem
            .Index = tmpCounter
            .DisplayName = "DSA_List"
            ' Unlike the show-backup builder, this picker sets no IsRequired.
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .AutoQuote = True
            ' One (True, True) call comes before the list; each (False, False) call's result is
            ' then passed as the last argument to SetComboBoxData.
            IncrementComboIndex(True, True)
            ' Twelve choices, each a label plus its value text. Values ending in a colon are the
            ' keys that the dependent text boxes below name.
            SetComboBoxData(.ComboBoxItems, "All DSAs in the enterprise/forest/configuration set", "*", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "All DSAs in site", "site:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "All GCs in the enterprise", "gc:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "All DSAs hosting NC", "nc:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "All DSAs hosting a partial copy of NC", "pnc:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "All DSAs hosting a master copy of NC", "mnc:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "FSMO PDC", "fsmo_pdc:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "FSMO DNM", "fsmo_dnm:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "FSMO Schema", "fsmo_schema:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "FSMO RID", "fsmo_rid:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "FSMO IM", "fsmo_im:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "FSMO ISTG", "fsmo_istg:", IncrementComboIndex(False, False))
            .ForceTextValueColorToSwitchColor = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = tmpSyntaxPosition
            ' Widens Item to tmpCounter + 1 slots while keeping the stored entries: one slot on
            ' this first entry, nine by the help entry.
            ReDim Preserve tmpRepAdminShowSCPSyntax.Item(tmpCounter)
            tmpRepAdminShowSCPSyntax.Item(tmpCounter) = tmpCommandItem
        End With

        tmpCommandItem = InitializeMyCommandItem()
        tmpCounter += 1
        tmpSyntaxPosition += 1
        With tmpCommandItem
            .Index = tmpCounter
            .DisplayName = "Site name"
            ' Tied to the single picker value "site:".
            .DependencyPolicies = "site:^1~2"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = tmpSyntaxPosition
            ReDim Preserve tmpRepAdminShowSCPSyntax.Item(tmpCounter)
            tmpRepAdminShowSCPSyntax.Item(tmpCounter) = tmpCommandItem
        End With

        tmpCommandItem = InitializeMyCommandItem()
        tmpCounter += 1
        tmpSyntaxPosition += 1
        With tmpCommandItem
            .Index = tmpCounter
            .DisplayName = "NC"
            ' Names nc:, pnc: and mnc:, so any of the three NC choices applies to this entry.
            .DependencyPolicies = "nc:^1~2,pnc:^1~2,mnc:^1~2"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = tmpSyntaxPosition
            ReDim Preserve tmpRepAdminShowSCPSyntax.Item(tmpCounter)
            tmpRepAdminShowSCPSyntax.Item(tmpCounter) = tmpCommandItem
        End With

        tmpCommandItem = InitializeMyCommandItem()
        tmpCounter += 1
        tmpSyntaxPosition += 1
        With tmpCommandItem
            .Index = tmpCounter
            .DisplayName = "FSMO DN/RDN"
            ' Only fsmo_pdc, fsmo_rid, fsmo_im and fsmo_istg are named; the DNM and Schema choices
            ' are absent. This entry has no IsRequired.
            .DependencyPolicies = "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = tmpSyntaxPosition
            ReDim Preserve tmpRepAdminShowSCPSyntax.Item(tmpCounter)
            tmpRepAdminShowSCPSyntax.Item(tmpCounter) = tmpCommandItem
        End With

        tmpCommandItem = InitializeMyCommandItem()
        tmpCounter += 1
        tmpSyntaxPosition += 1
        With tmpCommandItem
            .Index = tmpCounter
            .DisplayName = "Home server DNS name"
            .Switch = "/homeserver:"
            .InputControlType = InputControlTypeEnum.TextAndCheckBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = tmpSyntaxPosition
            ReDim Preserve tmpRepAdminShowSCPSyntax.Item(tmpCounter)
            tmpRepAdminShowSCPSyntax.Item(tmpCounter) = tmpCommandItem
        End With

        tmpCommandItem = InitializeMyCommandItem()
        tmpCounter += 1
        tmpSyntaxPosition += 1
        With tmpCommandItem
            .Index = tmpCounter
            .DisplayName = "Domain\User"
            .Switch = "/u:"
            .AutoQuote = True
            ' Same group numbers (5, 6, 74) as the matching entries in the show-backup builder.
            .SharedValuesGroupIndex = 5
            .ConcatenateTextValueToPrevText = True
            .InputControlType = InputControlTypeEnum.TextBox
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = tmpSyntaxPosition
            ReDim Preserve tmpRepAdminShowSCPSyntax.Item(tmpCounter)
            tmpRepAdminShowSCPSyntax.Item(tmpCounter) = tmpCommandItem
        End With

        tmpCommandItem = InitializeMyCommandItem()
        tmpCounter += 1
        tmpSyntaxPosition += 1
        With tmpCommandItem
            .Index = tmpCounter
            .DisplayName = "User's password"
            ' Refers to the "/u:" switch of the Domain\User entry, linking the required password
            ' to it.
            .DependencyPolicies = "/u:^1~2"
            .Switch = "/pw:"
            .SharedValuesGroupIndex = 6
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .InputControlType = InputControlTypeEnum.TextBox
            .IsPassword = True
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = tmpSyntaxPosition
            ReDim Preserve tmpRepAdminShowSCPSyntax.Item(tmpCounter)
            tmpRepAdminShowSCPSyntax.Item(tmpCounter) = tmpCommandItem
        End With

        tmpCommandItem = InitializeMyCommandItem()
        tmpCounter += 1
        tmpSyntaxPosition += 1
        With tmpCommandItem
            .Index = tmpCounter
            .DisplayName = "Retry failed DC binding"
            .Switch = "/retry"
            .InputControlType = InputControlTypeEnum.CheckBox
            .SharedValuesGroupIndex = 74
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = tmpSyntaxPosition
            ReDim Preserve tmpRepAdminShowSCPSyntax.Item(tmpCounter)
            tmpRepAdminShowSCPSyntax.Item(tmpCounter) = tmpCommandItem
        End With

        ' Created with New instead of InitializeMyCommandItem, so only the type defaults and the
        ' fields below apply.
        helpCommandItem = New MyCommandItem
        tmpCounter += 1
        tmpSyntaxPosition += 1
        With helpCommandItem
            .Index = tmpCounter
            .DisplayName = "Help"
            .Switch = "/help:showscp"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Uses globalNextSyntaxPosition_ directly, not the incremented tmpSyntaxPosition.
            .SyntaxPosition = globalNextSyntaxPosition_
            ReDim Preserve tmpRepAdminShowSCPSyntax.Item(tmpCounter)
            tmpRepAdminShowSCPSyntax.Item(tmpCounter) = helpCommandItem
        End With

        ' With tmpCounter at 8, Count is 9, which equals the number of Item slots.
        tmpRepAdminShowSCPSyntax.Count = tmpCounter + 1
        InitializeRepAdminShowSCPData = tmpRepAdminShowSCPSyntax

    End Function
End Module
