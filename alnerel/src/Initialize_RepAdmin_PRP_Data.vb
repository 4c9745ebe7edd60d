''' <summary>
''' Builds the input form for an RODC password replication policy command as a
''' MyCommandItemCollection of thirteen items: an operation combo, text boxes, further combos, check
''' boxes, connection options and a help entry. Each item is started from InitializeMyCommandItem(),
''' filled inside a With block, then appended by growing Item by one slot, with Count written only
''' at the end. Later items point back at earlier ones through DependencyPolicies and ExclusiveList
''' strings that begin with the exact text of a combo value or a Switch set above. The spelling and
''' order of those values therefore tie the items together. The module reads
''' globalNextSyntaxPosition_ and the global colour fields, and calls IncrementComboIndex in a fixed
''' order for every combo.
''' </summary>
Module Initialize_RepAdmin_PRP_Data
    Public Function InitializeRepAdminPRPData() As MyCommandItemCollection
        InitializeRepAdminPRPData = New MyCommandItemCollection
        With InitializeRepAdminPRPData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies below every Index given here (0 to 12), so at the start no item's Index
            ' matches it.
            .CurrentlySelectedItemIndex = -1
            Dim newData As New MyCommandItem

            Dim enumeratorIndex As Integer = -1
            ' Starting one below the first position lets the pre-increment below give the first
            ' item globalNextSyntaxPosition_ + 1.
            Dim syntaxPositionIndex As Integer = globalNextSyntaxPosition_

            newData = InitializeMyCommandItem()
            ' Both counters move in step, so every item except Help gets SyntaxPosition =
            ' globalNextSyntaxPosition_ + Index + 1. For example, RODC name has Index 1 and
            ' position base + 2, and Retry failed DC binding has Index 11 and base + 12. Inserting
            ' an item shifts both numbers for everything after it.
            enumeratorIndex += 1 : syntaxPositionIndex += 1
            With newData
                .Index = enumeratorIndex
                .DisplayName = "Operation"
                .InputControlType = InputControlTypeEnum.ComboBox
                .IsRequired = True
                .AutoQuote = True

                ' The (True, True) call comes once before a combo's entries. Each entry then takes
                ' its third argument from an IncrementComboIndex(False, False) call made in line
                ' order, so reordering or removing a SetComboBoxData line changes the number each
                ' later entry receives.
                IncrementComboIndex(True, True)
                ' The second argument (add, delete, move, view) is the text other items match:
                ' their DependencyPolicies strings begin with one of these words, so renaming a
                ' value here means editing those strings too.
                SetComboBoxData(.ComboBoxItems, "Add a principal to the allow list (msds-revealondemandgroup attribute) of an RODC.", "add", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "Delete a principal (or all principals) from the auth2/allow list.", "delete", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "Move all the principals from the auth2 list to a group.", "move", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "Display principals or the current password replication policy for a user.", "view", IncrementComboIndex(False, False))

                ' All four ComboBox items in this module set this flag; the text boxes and check
                ' boxes do not.
                .ForceTextValueColorToSwitchColor = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPositionIndex
            End With
            ' ReDim Preserve keeps the items already stored and makes the upper bound equal
            ' enumeratorIndex, so after each append the array holds Index + 1 entries.
            ReDim Preserve .Item(enumeratorIndex)
            .Item(enumeratorIndex) = newData

            newData = InitializeMyCommandItem()
            enumeratorIndex += 1 : syntaxPositionIndex += 1
            With newData
                .Index = enumeratorIndex
                .DisplayName = "RODC name"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPositionIndex
            End With
            ReDim Preserve .Item(enumeratorIndex)
            .Item(enumeratorIndex) = newData

            newData = InitializeMyCommandItem()
            enumeratorIndex += 1 : syntaxPositionIndex += 1
            With newData
                .Index = enumeratorIndex
                .DisplayName = "Group name"
                ' move^1~2 starts with the Operation value move. Group name, No auth2 cleanup and
                ' Move only users or computers carry the identical string, so all three hang on
                ' that one choice.
                .DependencyPolicies = "move^1~2"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPositionIndex
            End With
            ReDim Preserve .Item(enumeratorIndex)
            .Item(enumeratorIndex) = newData

            newData = InitializeMyCommandItem()
            enumeratorIndex += 1 : syntaxPositionIndex += 1
            With newData
                .Index = enumeratorIndex
                .DisplayName = "No auth2 cleanup"
                .Switch = "/noauth2cleanup"
                .DependencyPolicies = "move^1~2"
                ' This check box carries its own Switch text and, unlike the text box before it,
                ' sets neither AutoQuote nor IsRequired.
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPositionIndex
            End With
            ReDim Preserve .Item(enumeratorIndex)
            .Item(enumeratorIndex) = newData

            newData = InitializeMyCommandItem()
            enumeratorIndex += 1 : syntaxPositionIndex += 1
            With newData
                .Index = enumeratorIndex
                .DisplayName = "Move only users or computers"
                .DependencyPolicies = "move^1~2"
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                IncrementComboIndex(True, True)
                SetComboBoxData(.ComboBoxItems, "Move only user objects to the allow list", "/users_only", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "Move only computer objects to the allow list", "/comps_only", IncrementComboIndex(False, False))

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
                .DisplayName = "List name/user name"
                ' Only this item depends on view. It pairs a four-entry combo with the Users
                ' browse dialog and, unlike most items tied to an operation, is not marked
                ' IsRequired.
                .DependencyPolicies = "view^1~2"
                .InputControlType = InputControlTypeEnum.ComboBox
                .BrowseDialogType = BrowseDialogTypeStruct.Users
                .AutoQuote = True

                IncrementComboIndex(True, True)
                SetComboBoxData(.ComboBoxItems, "List of security principals which have been authenticated by the RODC", "auth2", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "List of security principals which have their current password cached by the RODC", "reveal", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "msds-revealondemandgroup principals associated with specified RODC (allow)", "allow", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "msds-neverrevealgroup principals associated with specified RODC (deny)", "deny", IncrementComboIndex(False, False))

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
                .DisplayName = "Principal"
                ' This Principal and the next one share DisplayName and Switch allow. They differ
                ' only in DependencyPolicies (add here, delete below) and control type, so the
                ' Operation choice alone separates them.
                .Switch = "allow"
                .DependencyPolicies = "add^1~2"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPositionIndex
            End With
            ReDim Preserve .Item(enumeratorIndex)
            .Item(enumeratorIndex) = newData

            newData = InitializeMyCommandItem()
            enumeratorIndex += 1 : syntaxPositionIndex += 1
            With newData
                .Index = enumeratorIndex
                .DisplayName = "Principal"
                .Switch = "allow"
                .DependencyPolicies = "delete^1~2"
                ' auth2 /all- is the next item's Switch with a trailing dash, and that item's
                ' ExclusiveList allow- is this item's Switch with a dash. The two name each other
                ' by Switch text, so changing either Switch means updating the other item's
                ' ExclusiveList.
                .ExclusiveList = "auth2 /all-"
                .InputControlType = InputControlTypeEnum.ComboBox
                .BrowseDialogType = BrowseDialogTypeStruct.Users
                .IsRequired = True
                .AutoQuote = True
                IncrementComboIndex(True, True)
                SetComboBoxData(.ComboBoxItems, "Delete all principals in the allow list", "/all", IncrementComboIndex(False, False))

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
                .DisplayName = "Delete all auth2 principals"
                .Switch = "auth2 /all"
                .DependencyPolicies = "delete^1~2"
                .ExclusiveList = "allow-"
                .InputControlType = InputControlTypeEnum.CheckBox
                ' IsRequired is set on this check box and on the Principal combo above, the two
                ' items tied to delete.
                .IsRequired = True
                .AutoQuote = True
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
                .Switch = "/u:"
                .AutoQuote = True
                ' SharedValuesGroupIndex 5, 6 and 74 on this and the next two items are the same
                ' numbers the registry-key module gives its own Domain\User, password and retry
                ' items.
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
                ' /u:^1~2 starts with the Switch of the Domain\User item rather than a combo
                ' value, so the password entry is tied to that item. It sets IsPassword and,
                ' unlike Domain\User, is required and not auto-quoted.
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

            ' Help is built with New MyCommandItem instead of InitializeMyCommandItem() and sets
            ' no InputControlType, so it starts from the type's own defaults.
            Dim helpItem As New MyCommandItem
            enumeratorIndex += 1 : syntaxPositionIndex += 1
            With helpItem
                .Index = enumeratorIndex
                .DisplayName = "Help"
                .Switch = "/help:prp"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help takes globalNextSyntaxPosition_ itself, one below the first item's
                ' position, while its Index (12) still follows the counter.
                .SyntaxPosition = globalNextSyntaxPosition_
            End With
            ReDim Preserve .Item(enumeratorIndex)
            .Item(enumeratorIndex) = helpItem

            ' Item holds indices 0 to 12 after the Help append, so Count becomes 13. The appends
            ' above never update Count, so it must be set after the last one.
            .Count = enumeratorIndex + 1
        End With
    End Function
End Module
