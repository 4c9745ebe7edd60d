''' <summary>
''' Builds the input form for a command that applies one of four on/off key settings to a chosen set
''' of directory servers, returned as a MyCommandItemCollection of eleven items. The first combo
''' picks the server set, and the text boxes after it depend on the chosen value by its exact text.
''' Then come the key setting combo, a free value, connection options and help. Items are started
''' from InitializeMyCommandItem(), filled inside With blocks and appended by growing Item one slot
''' at a time, with Count written only at the end.
''' </summary>
Module Initialize_RepAdmin_Registry_Key_Data
    Public Function InitializeRepAdminRegistryKeyData() As MyCommandItemCollection
        InitializeRepAdminRegistryKeyData = New MyCommandItemCollection
        With InitializeRepAdminRegistryKeyData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 is below the Index range 0 to 10 used here, so at the start no item's Index
            ' matches it.
            .CurrentlySelectedItemIndex = -1

            Dim newData As New MyCommandItem

            ' Both counters advance before each item is filled. The first item gets Index 0 and
            ' SyntaxPosition globalNextSyntaxPosition_ + 1. The tenth gets Index 9 and base + 10.
            ' Moving an item changes both numbers for it and for every item after it.
            Dim enumeratorIndex As Integer = -1
            Dim syntaxPositionIndex As Integer = globalNextSyntaxPosition_

            newData = InitializeMyCommandItem()
            enumeratorIndex += 1 : syntaxPositionIndex += 1
            With newData
                .Index = enumeratorIndex
                .DisplayName = "DSA_List"
                .InputControlType = InputControlTypeEnum.ComboBox
                .IsRequired = True
                .AutoQuote = True

                ' IncrementComboIndex(True, True) runs once before the twelve entries. Each
                ' entry's third argument comes from an IncrementComboIndex(False, False) call made
                ' in line order, so inserting an entry shifts the numbers of all entries after it.
                IncrementComboIndex(True, True)
                ' Only * has no trailing colon; the other eleven values end in a colon. The text
                ' boxes below depend on some of these values by their exact text, including the
                ' colon.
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
                .SyntaxPosition = syntaxPositionIndex
            End With
            ReDim Preserve .Item(enumeratorIndex)
            .Item(enumeratorIndex) = newData

            newData = InitializeMyCommandItem()
            enumeratorIndex += 1 : syntaxPositionIndex += 1
            With newData
                .Index = enumeratorIndex
                .DisplayName = "Site name"
                ' site:^1~2 begins with the DSA_List value site:, so this box belongs to that
                ' choice. Like every text box in the DSA group, it sets
                ' ConcatenateTextValueToPrevText.
                .DependencyPolicies = "site:^1~2"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPositionIndex
            End With
            ReDim Preserve .Item(enumeratorIndex)
            .Item(enumeratorIndex) = newData

            newData = InitializeMyCommandItem()
            enumeratorIndex += 1 : syntaxPositionIndex += 1
            With newData
                .Index = enumeratorIndex
                .DisplayName = "NC"
                ' Three comma-separated entries, each shaped like the one above, tie this single
                ' box to nc:, pnc: and mnc:. Another value that needs an NC would have to be added
                ' to this list.
                .DependencyPolicies = "nc:^1~2,pnc:^1~2,mnc:^1~2"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPositionIndex
            End With
            ReDim Preserve .Item(enumeratorIndex)
            .Item(enumeratorIndex) = newData

            newData = InitializeMyCommandItem()
            enumeratorIndex += 1 : syntaxPositionIndex += 1
            With newData
                .Index = enumeratorIndex
                .DisplayName = "FSMO DN/RDN"
                ' The four entries name fsmo_pdc:, fsmo_rid:, fsmo_im: and fsmo_istg:; fsmo_dnm:
                ' and fsmo_schema: are not among them. Unlike Site name and NC, this box is not
                ' marked IsRequired.
                .DependencyPolicies = "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPositionIndex
            End With
            ReDim Preserve .Item(enumeratorIndex)
            .Item(enumeratorIndex) = newData

            newData = InitializeMyCommandItem()
            enumeratorIndex += 1 : syntaxPositionIndex += 1
            With newData
                .Index = enumeratorIndex
                .DisplayName = "Key setting"
                .InputControlType = InputControlTypeEnum.ComboBox
                .IsRequired = True
                .AutoQuote = True
                ' A separate IncrementComboIndex(True, True) call precedes these four entries as
                ' well. Their values come in +/- pairs for allowdivergent and strict.
                IncrementComboIndex(True, True)
                SetComboBoxData(.ComboBoxItems, "Allow replication with divergent and corrupt partner", "+allowdivergent", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "Do not allow replication with divergent and corrupt partner", "-allowdivergent", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "Enable strict replication consistency", "+strict", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "Disable strict replication consistency", "-strict", IncrementComboIndex(False, False))

                .ForceTextValueColorToSwitchColor = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPositionIndex
            End With
            ReDim Preserve .Item(enumeratorIndex)
            .Item(enumeratorIndex) = newData

            newData = InitializeMyCommandItem()
            enumeratorIndex += 1 : syntaxPositionIndex += 1
            With newData
                .Index = enumeratorIndex
                .DisplayName = "Value"
                .AutoQuote = True
                .InputControlType = InputControlTypeEnum.TextBox
                ' Value has no Switch, no dependency and no IsRequired. It is the only item in
                ' this module with the group 4 background colour.
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .SyntaxPosition = syntaxPositionIndex
            End With
            ReDim Preserve .Item(enumeratorIndex)
            .Item(enumeratorIndex) = newData

            newData = InitializeMyCommandItem()
            enumeratorIndex += 1 : syntaxPositionIndex += 1
            With newData
                .Index = enumeratorIndex
                .DisplayName = "Home server DNS name"
                ' Home server has its own Switch /homeserver: and is joined to the previous text.
                ' It shares the group 1 colour of the DSA items, yet is optional.
                .Switch = "/homeserver:"
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPositionIndex
            End With
            ReDim Preserve .Item(enumeratorIndex)
            .Item(enumeratorIndex) = newData

            newData = InitializeMyCommandItem()
            enumeratorIndex += 1 : syntaxPositionIndex += 1
            With newData
                .Index = enumeratorIndex
                .DisplayName = "Domain\User"
                ' The three connection items repeat the Domain\User, password and retry
                ' definitions of the RODC policy module field for field, including
                ' SharedValuesGroupIndex 5, 6 and 74. Only Index and SyntaxPosition differ.
                .Switch = "/u:"
                .AutoQuote = True
                .SharedValuesGroupIndex = 5
                .ConcatenateTextValueToPrevText = True
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.Users
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = syntaxPositionIndex
            End With
            ReDim Preserve .Item(enumeratorIndex)
            .Item(enumeratorIndex) = newData

            newData = InitializeMyCommandItem()
            enumeratorIndex += 1 : syntaxPositionIndex += 1
            With newData
                .Index = enumeratorIndex
                .DisplayName = "User's password"
                ' /u:^1~2 refers to the Switch of Domain\User just above, so the password item is
                ' tied to that item. It is the only required item in the connection group.
                .DependencyPolicies = "/u:^1~2"
                .Switch = "/pw:"
                .SharedValuesGroupIndex = 6
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .InputControlType = InputControlTypeEnum.TextBox
                .IsPassword = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = syntaxPositionIndex
            End With
            ReDim Preserve .Item(enumeratorIndex)
            .Item(enumeratorIndex) = newData

            newData = InitializeMyCommandItem()
            enumeratorIndex += 1 : syntaxPositionIndex += 1
            With newData
                .Index = enumeratorIndex
                .DisplayName = "Retry failed DC binding"
                .Switch = "/retry"
                .InputControlType = InputControlTypeEnum.CheckBox
                .SharedValuesGroupIndex = 74
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = syntaxPositionIndex
            End With
            ReDim Preserve .Item(enumeratorIndex)
            .Item(enumeratorIndex) = newData

            ' Help starts from New MyCommandItem instead of InitializeMyCommandItem() and sets no
            ' InputControlType. Its Switch /help:regkey differs from the other help item only in
            ' its topic text.
            Dim helpItem As New MyCommandItem
            enumeratorIndex += 1 : syntaxPositionIndex += 1
            With helpItem
                ' Index 10 still follows the shared counter, even though SyntaxPosition below does
                ' not.
                .Index = enumeratorIndex
                .DisplayName = "Help"
                .Switch = "/help:regkey"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' The help item takes globalNextSyntaxPosition_ itself, which is lower than every
                ' other item here, even though the counter still advanced.
                .SyntaxPosition = globalNextSyntaxPosition_
            End With
            ReDim Preserve .Item(enumeratorIndex)
            .Item(enumeratorIndex) = helpItem

            ' Indices run 0 to 10, so Count becomes 11. The appends above never touch Count, so it
            ' must be set after the last one.
            .Count = enumeratorIndex + 1
        End With
    End Function
End Module
