''' <summary>
''' Builds the ordered input items for two repadmin commands, /rodcpwdrepl and /setattr, and returns
''' each set as a MyCommandItemCollection. Each builder walks the items in command-line order. For
''' each one it gets a fresh item from InitializeMyCommandItem, fills it, grows the collection's
''' Item array by one slot and stores it there. Two local counters give every item its index and its
''' syntax position. Later items name earlier combo values or switches in DependencyPolicies, so
''' item order and the exact value strings must stay in step. Both builders end with a help item and
''' derive Count from the last index, and the credential items take their group ids from
''' SharedGroupIndex.
''' </summary>
Module Initialize_RepAdmin_RODC_Password_Repl_Data
    ''' <summary>
    ''' Shared-values group ids of the repadmin credential options, the ids the other repadmin
    ''' lists set literally: /u: 5, /pw: 6, /retry 74.
    ''' </summary>
    Public Enum SharedGroupIndex
        ''' <summary>
        ''' These numbers have to equal the literal ids set in the other repadmin lists; changing
        ''' one here alone would give the items below a group id those lists no longer use.
        ''' </summary>
        UserName = 5
        UserPassword = 6
        RetryFailedDCBinding = 74
    End Enum

#Region "Initialize repadmin /rodcpwdrepl data"

    ''' <summary>
    ''' Returns the /rodcpwdrepl items in this order: DSA list, its three refinement fields,
    ''' source/hub DC, one required user DN, optional further DNs, home server, the two credential
    ''' fields, /retry and help. That makes twelve items indexed 0 to 11.
    ''' </summary>
    Public Function InitializeRepAdminRODCPasswordReplData() As MyCommandItemCollection

        ' The With block fills the function's implicit return value in place, and that value is
        ' what the caller receives at End Function.
        With InitializeRepAdminRODCPasswordReplData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 matches none of the item indexes 0 to 11 assigned below, so no item starts out as
            ' the selected one.
            .CurrentlySelectedItemIndex = -1

            Dim CurrentItem As New MyCommandItem
            Dim HelpItem As MyCommandItem
            ' Every item increments ItemIndex before using it, so starting one below zero gives
            ' the first item index 0.
            Dim ItemIndex As Integer = -1
            ' SyntaxPosition is also incremented before each item. With a global next position of
            ' 20, the DSA list gets 21 and the /retry item gets 31.
            Dim SyntaxPosition As Integer = globalNextSyntaxPosition_

            'Add DSA list:
            CurrentItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With CurrentItem
                .Index = ItemIndex
                .DisplayName = "DSA_List"
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True

                ' IncrementComboIndex is first called with (True, True) and its result is
                ' discarded. Each entry below then takes its combo index from its own (False,
                ' False) call, made in listing order, so reordering these lines can change which
                ' index a value receives.
                IncrementComboIndex(True, True)
                ' The second string of each entry is the value that later items name in
                ' DependencyPolicies: site:, nc:, pnc:, mnc: and four of the fsmo_ values.
                ' Renaming any of these would leave its dependent field naming a value this combo
                ' no longer offers.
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
                .SyntaxPosition = SyntaxPosition
            End With
            ' ReDim Preserve raises the upper bound to ItemIndex and keeps the items already
            ' stored. Because ItemIndex was incremented first, the new slot is the one written
            ' next and no earlier item is overwritten.
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = CurrentItem

            'Add site name:
            CurrentItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With CurrentItem
                .Index = ItemIndex
                .DisplayName = "Site name"
                ' The policy names only the site: value of the DSA_List combo, so of the twelve
                ' DSA choices this field is tied to that one.
                .DependencyPolicies = "site:^1~2"

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True

                ' ConcatenateTextValueToPrevText is set here and on every other item that follows
                ' a combo value or switch ending in a colon: site:, nc:, the fsmo_ values,
                ' /homeserver:, /u: and /pw:.
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = CurrentItem

            'Add NC:
            CurrentItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With CurrentItem
                .Index = ItemIndex
                .DisplayName = "NC"
                ' The three comma-separated entries match the nc:, pnc: and mnc: combo values, so
                ' this single NC field serves all three DSA list choices.
                .DependencyPolicies = "nc:^1~2,pnc:^1~2,mnc:^1~2"

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True

                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = CurrentItem

            'Add FSMO DN/RDN:
            CurrentItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With CurrentItem
                .Index = ItemIndex
                .DisplayName = "FSMO DN/RDN"
                ' Four FSMO values are listed here, and fsmo_dnm: and fsmo_schema: are not. Unlike
                ' Site name and NC, this field is not marked required.
                .DependencyPolicies = "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2"

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True

                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = CurrentItem

            'Add source/hub DC:
            CurrentItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With CurrentItem
                .Index = ItemIndex
                ' This item has no switch, dependency policy or concatenation, so only its syntax
                ' position places it in the command. It is required.
                .DisplayName = "Source/hub DC"

                .AutoQuote = True
                .IsRequired = True
                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = CurrentItem

            'Add User1 DN:
            CurrentItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With CurrentItem
                .Index = ItemIndex
                .DisplayName = "User1 DN"

                .AutoQuote = True
                .IsRequired = True
                .InputControlType = InputControlTypeEnum.TextBox

                ' Group 4's colour sets the user DN fields apart from the group 1 DSA and home
                ' server fields and the group 3 credential fields.
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = CurrentItem

            'Add other users' DNs:
            CurrentItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With CurrentItem
                .Index = ItemIndex
                ' Unlike User1 DN this item is not marked required, so one DN must be given and
                ' any further DNs are optional.
                .DisplayName = "Other User(s) DN(s)"
                .AutoQuote = True
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = CurrentItem

            'Add home server DNS name:
            CurrentItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With CurrentItem
                .Index = ItemIndex
                .DisplayName = "Home server DNS name"
                .Switch = "/homeserver:"
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = CurrentItem

            'Add user's username:
            CurrentItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With CurrentItem
                .Index = ItemIndex
                .DisplayName = "Domain\User"
                .Switch = "/u:"
                .AutoQuote = True

                ' UserName evaluates to 5, the id the other repadmin lists set literally, which
                ' puts this item in their shared-values group.
                .SharedValuesGroupIndex = SharedGroupIndex.UserName 'Group index = UserName
                .ConcatenateTextValueToPrevText = True
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.Users
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = CurrentItem

            'Add user's password:
            CurrentItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With CurrentItem
                .Index = ItemIndex
                .DisplayName = "User's password"
                ' The policy names the /u: switch of the item above rather than a combo value,
                ' tying the password field to the username item. The field is still required and
                ' masked through IsPassword.
                .DependencyPolicies = "/u:^1~2"
                .Switch = "/pw:"

                .SharedValuesGroupIndex = SharedGroupIndex.UserPassword 'Group index = UserPassword
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .InputControlType = InputControlTypeEnum.TextBox
                .IsPassword = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = CurrentItem

            'Add /retry:
            CurrentItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With CurrentItem
                .Index = ItemIndex
                .DisplayName = "Retry failed DC binding"
                .Switch = "/retry"
                ' /retry carries no colon and, as a CheckBox, no typed value, so neither AutoQuote
                ' nor ConcatenateTextValueToPrevText is set. Group 74 links it with the /retry
                ' items of the other lists.
                .InputControlType = InputControlTypeEnum.CheckBox
                .SharedValuesGroupIndex = SharedGroupIndex.RetryFailedDCBinding
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = CurrentItem

            '==================================================
            'Add the help item:
            HelpItem = New MyCommandItem
            ' Unlike the items above, the help item comes from New MyCommandItem rather than
            ' InitializeMyCommandItem. It still takes the next index, 11 here.
            ItemIndex += 1
            SyntaxPosition += 1
            With HelpItem
                .Index = ItemIndex
                .DisplayName = "Help"
                ' The text after /help: names the command this list belongs to; the /setattr
                ' builder uses /help:setattr.
                .Switch = "/help:rodcpwdrepl"

                'If the user double-clicks the "Help" item, the help
                '   opens in a browser window.
                .ExecuteOnDBLClick = True

                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' The help item takes the starting global position itself, not the local counter.
                ' With a global value of 20, help gets 20 while the other items run from 21 to 31.
                .SyntaxPosition = globalNextSyntaxPosition_
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = HelpItem


            ' Count is the last index plus one: the help item sits at 11, so Count is 12, matching
            ' the twelve slots ReDim Preserve created.
            .Count = ItemIndex + 1

        End With

    End Function

#End Region
End Module


''' <summary>
''' Builds the /setattr items in the same way. It reuses the DSA list and its refinement fields,
''' then adds object list, attribute name, action, value and further attribute blocks, followed by
''' home server, credentials, /retry and help.
''' </summary>
Module Initialize_RepAdmin_Set_Attribute_Data
#Region "Initialize repadmin /setattr data"

    ''' <summary>
    ''' Produces fourteen items indexed 0 to 13, so Count ends at 14. Every item except help is
    ''' built from InitializeMyCommandItem.
    ''' </summary>
    Public Function InitializeRepAdminSetAttributeData() As MyCommandItemCollection

        With InitializeRepAdminSetAttributeData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim CurrentItem As New MyCommandItem
            Dim HelpItem As MyCommandItem
            Dim ItemIndex As Integer = -1
            ' With a global next position of 20, items 0 to 12 receive syntax positions 21 to 33
            ' and the help item receives 20.
            Dim SyntaxPosition As Integer = globalNextSyntaxPosition_

            'Add DSA list:
            CurrentItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With CurrentItem
                .Index = ItemIndex
                .DisplayName = "DSA_List"
                .InputControlType = InputControlTypeEnum.ComboBox
                ' Unlike the /rodcpwdrepl list, this DSA list is marked required.
                .IsRequired = True
                .AutoQuote = True

                ' The DSA combo's twelve entries and the action combo's four entries are each
                ' preceded by their own IncrementComboIndex(True, True) call.
                IncrementComboIndex(True, True)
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
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = CurrentItem

            'Add site name:
            CurrentItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With CurrentItem
                .Index = ItemIndex
                .DisplayName = "Site name"
                .DependencyPolicies = "site:^1~2"

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True

                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = CurrentItem

            'Add NC:
            CurrentItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With CurrentItem
                .Index = ItemIndex
                .DisplayName = "NC"
                .DependencyPolicies = "nc:^1~2,pnc:^1~2,mnc:^1~2"

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True

                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = CurrentItem

            'Add FSMO DN/RDN:
            CurrentItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With CurrentItem
                .Index = ItemIndex
                .DisplayName = "FSMO DN/RDN"
                ' As in the /rodcpwdrepl list, only the pdc, rid, im and istg FSMO values are
                ' named, and this field is optional.
                .DependencyPolicies = "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2"

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True

                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = CurrentItem

            'Add object list:
            CurrentItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With CurrentItem
                .Index = ItemIndex
                .DisplayName = "Object list"

                .AutoQuote = True
                ' The object list, attribute name, action and value items are all required, and in
                ' the command they follow the DSA fields in this order.
                .IsRequired = True
                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = CurrentItem

            'Add attribute name:
            CurrentItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With CurrentItem
                .Index = ItemIndex
                .DisplayName = "Attribute name"
                .AutoQuote = True
                .IsRequired = True

                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = CurrentItem

            'Add action:
            CurrentItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With CurrentItem
                .Index = ItemIndex
                .DisplayName = "Action"

                .InputControlType = InputControlTypeEnum.ComboBox
                .IsRequired = True
                .AutoQuote = True

                ' This second IncrementComboIndex(True, True) call comes before the action
                ' entries, just as the first one came before the DSA entries.
                IncrementComboIndex(True, True)
                ' Add, delete and replace are named by the Value item's policy below; deleteall is
                ' the one action value not named there.
                SetComboBoxData(.ComboBoxItems, "Add", "add", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "Delete", "delete", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "Replace", "replace", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "Delete all", "deleteall", IncrementComboIndex(False, False))

                .ForceTextValueColorToSwitchColor = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = CurrentItem

            'Add value:
            CurrentItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With CurrentItem
                .Index = ItemIndex
                .DisplayName = "Value"
                ' Each entry matches an action value exactly and has no colon, since these action
                ' values carry none, unlike the DSA list prefixes.
                .DependencyPolicies = "add^1~2,delete^1~2,replace^1~2"
                .AutoQuote = True
                .IsRequired = True

                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = CurrentItem

            'Add other attribute blocks:
            CurrentItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With CurrentItem
                .Index = ItemIndex
                .DisplayName = "Other attribute blocks"

                ' Not marked required, so further attribute blocks after the first may be left
                ' empty.
                .AutoQuote = True

                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = CurrentItem

            'Add home server DNS name:
            CurrentItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With CurrentItem
                .Index = ItemIndex
                .DisplayName = "Home server DNS name"
                ' Only the home server and credential items carry a switch; every other item
                ' contributes only its value in syntax-position order.
                .Switch = "/homeserver:"
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = CurrentItem

            'Add user's username:
            CurrentItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With CurrentItem
                .Index = ItemIndex
                .DisplayName = "Domain\User"
                .Switch = "/u:"
                .AutoQuote = True

                ' UserName gives 5 here too, so the /setattr and /rodcpwdrepl username items fall
                ' into the same shared-values group.
                .SharedValuesGroupIndex = SharedGroupIndex.UserName 'Group index = UserName
                .ConcatenateTextValueToPrevText = True
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.Users
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = CurrentItem

            'Add user's password:
            CurrentItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With CurrentItem
                .Index = ItemIndex
                .DisplayName = "User's password"
                ' As in the other builder, the policy names the /u: switch of the item above, and
                ' the field is required and masked.
                .DependencyPolicies = "/u:^1~2"
                .Switch = "/pw:"

                .SharedValuesGroupIndex = SharedGroupIndex.UserPassword 'Group index = UserPassword
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .InputControlType = InputControlTypeEnum.TextBox
                .IsPassword = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = CurrentItem

            'Add /retry:
            CurrentItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With CurrentItem
                .Index = ItemIndex
                .DisplayName = "Retry failed DC binding"
                .Switch = "/retry"
                .InputControlType = InputControlTypeEnum.CheckBox
                ' Group 74 matches the /retry item of the /rodcpwdrepl list above.
                .SharedValuesGroupIndex = SharedGroupIndex.RetryFailedDCBinding
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = CurrentItem

            '==================================================
            'Add the help item:
            HelpItem = New MyCommandItem
            ' The help item takes index 13, the last one in this list.
            ItemIndex += 1
            SyntaxPosition += 1
            With HelpItem
                .Index = ItemIndex
                .DisplayName = "Help"
                .Switch = "/help:setattr"

                'If the user double-clicks the "Help" item, the help
                '   opens in a browser window.
                .ExecuteOnDBLClick = True

                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' The help item again takes the starting global position rather than the counter,
                ' so it sits one below the DSA list's position.
                .SyntaxPosition = globalNextSyntaxPosition_
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = HelpItem


            ' The last index is 13, so Count is 14, matching the fourteen array slots.
            .Count = ItemIndex + 1

        End With

    End Function

#End Region
End Module
