' Builds and returns the nine-entry option list for the RepAdmin show-backup command. It has a
' DSA_List target picker, three text boxes tied to particular picker values, a home-server option,
' the credential and retry options, and a help entry. Each entry is created, filled inside a With
' block, and stored by growing the Item array at the running counter, so every entry's Index
' equals its array slot. SyntaxPosition values continue from the shared globalNextSyntaxPosition_,
' which this code reads but never changes.
Option Explicit On
Module Initialize_RepAdmin_Show_Backup_Data
    ''' <summary>
    ''' Takes no input and reads only module-level globals, so each call returns a new collection
    ''' holding the same nine entries.
    ''' </summary>
    Public Function InitializeRepAdminShowBackupData() As MyCommandItemCollection

        Dim tmpRepADMinShowBackUPSyntax As New MyCommandItemCollection
        tmpRepADMinShowBackUPSyntax.ExtractDataOfSelectedItemOnly = False
        tmpRepADMinShowBackUPSyntax.IsEndOfBranch = True
        ' -1 lies below the first slot index of 0, so no entry starts out selected.
        tmpRepADMinShowBackUPSyntax.CurrentlySelectedItemIndex = -1

        Dim tmpCommandItem As New MyCommandItem
        Dim helpCommandItem As MyCommandItem
        ' Starts at -1 because each block adds one before use, which makes the first entry index 0
        ' and the help entry index 8.
        Dim tmpCounter As Integer = -1
        ' Raised before each entry, so the option entries get globalNextSyntaxPosition_ + 1 through +
        ' 8. With a base of 0, that is 1 to 8.
        Dim tmpSyntaxPosition As Integer = globalNextSyntaxPosition_

        ' Each entry starts from a fresh InitializeMyCommandItem result, so no setting from the
        ' previous entry carries over.
        tmpCommandItem = InitializeMyCommandItem()
        tmpCounter += 1
        tmpSyntaxPosition += 1
        With tmpCommandItem
            .Index = tmpCounter
            .DisplayName = "DSA_List"
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .IsRequired = True
            .AutoQuote = True
            ' Called once with (True, True) ahead of the picker list; each following (False,
            ' False) call's return value becomes the last argument of one SetComboBoxData call.
            IncrementComboIndex(True, True)
            ' Twelve picker entries, each pairing a label with the text used for it, such as "*"
            ' or "site:". The colon-ended values are the keys that later entries name in
            ' DependencyPolicies.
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
            ' ReDim Preserve widens Item to tmpCounter + 1 slots and keeps the entries already
            ' stored. For example, the array has one slot here for entry 0 and nine slots by the
            ' help entry.
            ReDim Preserve tmpRepADMinShowBackUPSyntax.Item(tmpCounter)
            tmpRepADMinShowBackUPSyntax.Item(tmpCounter) = tmpCommandItem
        End With

        tmpCommandItem = InitializeMyCommandItem()
        tmpCounter += 1
        tmpSyntaxPosition += 1
        With tmpCommandItem
            .Index = tmpCounter
            .DisplayName = "Site name"
            ' Names the picker value "site:", tying this required text box to that one DSA_List
            ' choice.
            .DependencyPolicies = "site:^1~2"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = tmpSyntaxPosition
            ReDim Preserve tmpRepADMinShowBackUPSyntax.Item(tmpCounter)
            tmpRepADMinShowBackUPSyntax.Item(tmpCounter) = tmpCommandItem
        End With

        tmpCommandItem = InitializeMyCommandItem()
        tmpCounter += 1
        tmpSyntaxPosition += 1
        With tmpCommandItem
            .Index = tmpCounter
            .DisplayName = "NC"
            ' Lists all three NC-related picker values, so this entry is tied to any of nc:, pnc:
            ' or mnc:.
            .DependencyPolicies = "nc:^1~2,pnc:^1~2,mnc:^1~2"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = tmpSyntaxPosition
            ReDim Preserve tmpRepADMinShowBackUPSyntax.Item(tmpCounter)
            tmpRepADMinShowBackUPSyntax.Item(tmpCounter) = tmpCommandItem
        End With

        tmpCommandItem = InitializeMyCommandItem()
        tmpCounter += 1
        tmpSyntaxPosition += 1
        With tmpCommandItem
            .Index = tmpCounter
            .DisplayName = "FSMO DN/RDN"
            ' Lists four of the six FSMO picker values; fsmo_dnm and fsmo_schema are not named.
            ' Unlike the site and NC entries, this one is not marked required.
            .DependencyPolicies = "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = tmpSyntaxPosition
            ReDim Preserve tmpRepADMinShowBackUPSyntax.Item(tmpCounter)
            tmpRepADMinShowBackUPSyntax.Item(tmpCounter) = tmpCommandItem
        End With

        tmpCommandItem = InitializeMyCommandItem()
        tmpCounter += 1
        tmpSyntaxPosition += 1
        With tmpCommandItem
            .Index = tmpCounter
            .DisplayName = "Home server DNS name"
            .Switch = "/homeserver:"
            ' TextAndCheckBox pairs the "/homeserver:" switch with a text value.
            .InputControlType = InputControlTypeEnum.TextAndCheckBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = tmpSyntaxPosition
            ReDim Preserve tmpRepADMinShowBackUPSyntax.Item(tmpCounter)
            tmpRepADMinShowBackUPSyntax.Item(tmpCounter) = tmpCommandItem
        End With

        tmpCommandItem = InitializeMyCommandItem()
        tmpCounter += 1
        tmpSyntaxPosition += 1
        With tmpCommandItem
            .Index = tmpCounter
            .DisplayName = "Domain\User"
            .Switch = "/u:"
            .AutoQuote = True
            ' Group numbers 5, 6 and 74 on the three credential and retry entries are the same in
            ' the show-SCP builder.
            .SharedValuesGroupIndex = 5
            .ConcatenateTextValueToPrevText = True
            .InputControlType = InputControlTypeEnum.TextBox
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = tmpSyntaxPosition
            ReDim Preserve tmpRepADMinShowBackUPSyntax.Item(tmpCounter)
            tmpRepADMinShowBackUPSyntax.Item(tmpCounter) = tmpCommandItem
        End With

        tmpCommandItem = InitializeMyCommandItem()
        tmpCounter += 1
        tmpSyntaxPosition += 1
        With tmpCommandItem
            .Index = tmpCounter
            .DisplayName = "User's password"
            ' "/u:" is the Switch of the Domain\User entry above, so this required password entry
            ' is tied to that entry.
            .DependencyPolicies = "/u:^1~2"
            .Switch = "/pw:"
            .SharedValuesGroupIndex = 6
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .InputControlType = InputControlTypeEnum.TextBox
            .IsPassword = True
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = tmpSyntaxPosition
            ReDim Preserve tmpRepADMinShowBackUPSyntax.Item(tmpCounter)
            tmpRepADMinShowBackUPSyntax.Item(tmpCounter) = tmpCommandItem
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
            ReDim Preserve tmpRepADMinShowBackUPSyntax.Item(tmpCounter)
            tmpRepADMinShowBackUPSyntax.Item(tmpCounter) = tmpCommandItem
        End With

        ' Built with New rather than InitializeMyCommandItem, so it gets only the type's own
        ' defaults plus the fields set below.
        helpCommandItem = New MyCommandItem
        tmpCounter += 1
        tmpSyntaxPosition += 1
        With helpCommandItem
            .Index = tmpCounter
            .DisplayName = "Help"
            .Switch = "/help:showbackup"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Takes the base globalNextSyntaxPosition_ itself rather than the running
            ' tmpSyntaxPosition used by the eight option entries.
            .SyntaxPosition = globalNextSyntaxPosition_
            ReDim Preserve tmpRepADMinShowBackUPSyntax.Item(tmpCounter)
            tmpRepADMinShowBackUPSyntax.Item(tmpCounter) = helpCommandItem
        End With

        ' tmpCounter is 8 after the help entry, so Count becomes 9, which matches the array
        ' length.
        tmpRepADMinShowBackUPSyntax.Count = tmpCounter + 1
        InitializeRepAdminShowBackupData = tmpRepADMinShowBackUPSyntax

    End Function
End Module
