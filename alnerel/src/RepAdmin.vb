''' <summary>
''' Builds the option lists that drive a form for two repadmin commands, /replsummary and /showattr,
''' and returns each as a MyCommandItemCollection. Each function follows the same sequence for every
''' option: get a new item, advance a shared index and syntax-position counter, fill in its display,
''' input and dependency settings, grow the collection's array by one slot and store the item. Later
''' items are tied to earlier ones by text: DependencyPolicies strings name either a combo-box value
''' token from the DSA_List item or another item's Switch. The help item goes in last, and Count is
''' set from the final index, so the steps must stay in this order.
''' </summary>
Module RepAdmin_ReplSummary

    '% INITIALIZE REPADMIN /REPLSUMMARY DATA
    Public Function InitializeRepAdminReplSummaryData() As MyCommandItemCollection

        ' The function's own name holds the return value, and the With block below fills it. Each
        ' call creates a new collection, so two callers never share the same item array.
        InitializeRepAdminReplSummaryData = New MyCommandItemCollection

        With InitializeRepAdminReplSummaryData
            ' These three collection flags are set once, before any item exists. A
            ' CurrentlySelectedItemIndex of -1 lies outside the 0-based item indices, so no option
            ' starts out selected.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim item As New MyCommandItem
            Dim helpItem As New MyCommandItem
            ' myIndex starts at -1 so that the first increment gives 0. It then serves as the
            ' item's Index and as the array's upper bound, which keeps every item's Index equal to
            ' its slot in .Item.
            Dim myIndex As Integer = -1
            ' Each option adds 1 to this before using it, so options get the base plus 1, 2, 3 and
            ' so on in source order. For example, with a base of 10, DSA_List gets 11, Site name
            ' 12, and Retry failed DC binding (index 11) gets 22.
            Dim mySyntaxPosition As Integer = globalNextSyntaxPosition_

            '<INDEX 0>
            item = InitializeMyCommandItem()

            ' Both counters move together for every item. If one increment is dropped, the next
            ' item overwrites this slot and its syntax position collides with the previous one.
            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            ' The value tokens in this combo box ("site:", "nc:", the FSMO tokens and others) are
            ' the strings that the DependencyPolicies of items 1 to 3 refer to.
            item.DisplayName = "DSA_List"


            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            '>COMBO BOX
            item.InputControlType = InputControlTypeEnum.ComboBox
            item.AutoQuote = True

            '>POPULATE COMBO BOX
            IncrementComboIndex(True, True)
            ' IncrementComboIndex(True, True) is called just before this list is filled. Each
            ' entry's index argument then comes from its own IncrementComboIndex(False, False)
            ' call, evaluated in line order, so reordering these lines changes which index each
            ' entry receives.
            SetComboBoxData(item.ComboBoxItems, "All DSAs in the enterprise/forest/configuration set", "*", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "All DSAs in site", "site:", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "All GCs in the enterprise", "gc:", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "All DSAs hosting NC", "nc:", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "All DSAs hosting a partial copy of NC", "pnc:", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "All DSAs hosting a master copy of NC", "mnc:", IncrementComboIndex(False, False))
            ' Of the six FSMO tokens here, only fsmo_pdc, fsmo_rid, fsmo_im and fsmo_istg appear
            ' in the FSMO DN/RDN item's DependencyPolicies. fsmo_dnm and fsmo_schema are named by
            ' no policy.
            SetComboBoxData(item.ComboBoxItems, "FSMO PDC", "fsmo_pdc:", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "FSMO DNM", "fsmo_dnm:", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "FSMO Schema", "fsmo_schema:", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "FSMO RID", "fsmo_rid:", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "FSMO IM", "fsmo_im:", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "FSMO ISTG", "fsmo_istg:", IncrementComboIndex(False, False))

            ' This flag is set on the two combo items in this command, DSA_List and Sort, and on
            ' no other option.
            item.ForceTextValueColorToSwitchColor = True

            item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition

            ' ReDim Preserve grows the array to exactly myIndex + 1 slots and keeps the items
            ' already stored. Without Preserve, every earlier option would be lost each time a new
            ' one is added.
            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item

            '<INDEX 1>
            item = InitializeMyCommandItem()

            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            item.DisplayName = "Site name"
            ' The "site:" part must match, character for character, the value token of the
            ' DSA_List entry for sites. If that token is renamed, this string has to change with
            ' it.
            item.DependencyPolicies = "site:^1~2"

            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            '>TEXT BOX
            item.InputControlType = InputControlTypeEnum.TextBox
            item.AutoQuote = True

            '******************************************
            '*** IS REQUIRED
            '******************************************
            item.IsRequired = True

            ' Site name, NC and FSMO DN/RDN all set this flag, and each follows a DSA_List token
            ' that ends in a colon. The same pairing appears later with the /sort:, /homeserver:,
            ' /u: and /pw: switches.
            item.ConcatenateTextValueToPrevText = True

            item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item

            '<INDEX 2>
            item = InitializeMyCommandItem()

            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            item.DisplayName = "NC"
            ' The policy is a comma-separated list with one entry per NC-related token: "nc:",
            ' "pnc:" and "mnc:". Each entry uses the same suffix as the Site name policy.
            item.DependencyPolicies = "nc:^1~2,pnc:^1~2,mnc:^1~2"

            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            '>TEXT BOX
            item.InputControlType = InputControlTypeEnum.TextBox
            item.AutoQuote = True

            '******************************************
            '*** IS REQUIRED
            '******************************************
            item.IsRequired = True

            item.ConcatenateTextValueToPrevText = True

            item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item

            '<INDEX 3>
            item = InitializeMyCommandItem()

            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            item.DisplayName = "FSMO DN/RDN"
            ' This item is not marked IsRequired, unlike Site name and NC, even though it has a
            ' dependency policy of the same form.
            item.DependencyPolicies = "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2"

            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            '>TEXT BOX
            item.InputControlType = InputControlTypeEnum.TextBox
            item.AutoQuote = True

            ' Like Site name and NC, the text is joined to the previous text and auto-quoted.
            item.ConcatenateTextValueToPrevText = True
            item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item

            '<INDEX 4>
            item = InitializeMyCommandItem()

            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            item.DisplayName = "By source"
            ' The three check boxes from here to Errors only carry a bare switch with no value.
            ' They share the group-4 background, while the DSA and sort options use group 1.
            item.Switch = "/bysrc"

            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            '>CHECK BOX
            item.InputControlType = InputControlTypeEnum.CheckBox

            '******************************************

            item.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item

            '<INDEX 5>
            item = InitializeMyCommandItem()

            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            item.DisplayName = "By destination"
            item.Switch = "/bydest"

            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            '>CHECK BOX
            item.InputControlType = InputControlTypeEnum.CheckBox

            '******************************************

            item.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item

            '<INDEX 6>
            item = InitializeMyCommandItem()

            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            item.DisplayName = "Errors only"
            item.Switch = "/errorsonly"

            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            '>CHECK BOX
            item.InputControlType = InputControlTypeEnum.CheckBox

            '******************************************

            item.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item

            '<INDEX 7>
            item = InitializeMyCommandItem()

            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            item.DisplayName = "Sort"
            ' The switch ends in a colon, and the combo values below are bare words with no prefix
            ' of their own. They depend on ConcatenateTextValueToPrevText, set further down, to
            ' sit right after the switch.
            item.Switch = "/sort:"

            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            '>COMBO BOX
            item.InputControlType = InputControlTypeEnum.ComboBox
            item.AutoQuote = True

            '******************************************
            '*** POPULATE COMBO BOX
            '******************************************

            IncrementComboIndex(True, True)

            ' IncrementComboIndex(True, True) is called again before this second combo box is
            ' filled, and each value again draws its index from a (False, False) call in line
            ' order.
            SetComboBoxData(item.ComboBoxItems, "Sort results by time since last successful replication for each respective DC", "delta", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "Sort results by the # of replication partners for each respective DC", "partners", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "Sort results by the # of partner replication failures for each respective DC", "failures", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "Sort results by the last replication result (ie, error code) for each respective DC", "error", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "Sort results by the partner replication failure percentage for each respective DC", "percent", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "Group results into responsive and unresponsive DC", "unresponsive", IncrementComboIndex(False, False))

            '******************************************

            item.ForceTextValueColorToSwitchColor = True
            item.ConcatenateTextValueToPrevText = True
            item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item

            '<INDEX 8>
            item = InitializeMyCommandItem()

            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            item.DisplayName = "Home server DNS name"
            ' Unlike Domain\User, this item does not set AutoQuote.
            item.Switch = "/homeserver:"

            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            '>HOME SERVER SELECTOR
            item.InputControlType = InputControlTypeEnum.TextBox

            '******************************************

            item.ConcatenateTextValueToPrevText = True
            item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item

            '<INDEX 9>
            item = InitializeMyCommandItem()

            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            item.DisplayName = "Domain\User"
            item.AutoQuote = True
            ' The password item's DependencyPolicies names this exact switch text, "/u:". Renaming
            ' the switch without also changing that policy breaks the link between the two items.
            item.Switch = "/u:"

            ' The group numbers 5, 6 and 74 are declared with the same values in both modules. An
            ' item moved to another number no longer shares a group with its counterpart in the
            ' other command.
            Const SHARED_USER_GROUP As Integer = 5
            item.SharedValuesGroupIndex = SHARED_USER_GROUP


            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            item.ConcatenateTextValueToPrevText = True

            '>TEXT BOX
            item.InputControlType = InputControlTypeEnum.TextBox
            ' This is the only item in this command that sets a BrowseDialogType, and it uses the
            ' Users type.
            item.BrowseDialogType = BrowseDialogTypeStruct.Users

            '******************************************

            item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item


            '<INDEX 10>
            item = InitializeMyCommandItem()

            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            item.DisplayName = "User's password"
            ' The password depends on the "/u:" switch of the Domain\User item. It is required,
            ' but it does not set AutoQuote.
            item.DependencyPolicies = "/u:^1~2"
            item.Switch = "/pw:"

            Const SHARED_PWD_GROUP As Integer = 6
            item.SharedValuesGroupIndex = SHARED_PWD_GROUP

            '******************************************
            '*** IS REQUIRED
            '******************************************
            item.IsRequired = True
            item.ConcatenateTextValueToPrevText = True

            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            '>TEXT BOX
            '>PASSWORD
            item.InputControlType = InputControlTypeEnum.TextBox
            ' IsPassword is set on top of the TextBox control type. The control type itself stays
            ' TextBox.
            item.IsPassword = True

            '******************************************

            item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item

            '<INDEX 11>
            item = InitializeMyCommandItem()

            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            item.DisplayName = "Retry failed DC binding"
            item.Switch = "/retry"

            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            '>CHECK BOX
            item.InputControlType = InputControlTypeEnum.CheckBox

            '******************************************

            Const SHARED_SERVER_CREDENTIAL_VALUES_GROUP As Integer = 74
            ' The retry check box shares a group number with no other item in this module. It uses
            ' the credential group-3 background.
            item.SharedValuesGroupIndex = SHARED_SERVER_CREDENTIAL_VALUES_GROUP

            item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item

            '******************************************
            '<INDEX 12>
            '******************************************

            helpItem = New MyCommandItem

            ' The help item is built with New rather than InitializeMyCommandItem, unlike every
            ' other option. Any value it needs is therefore assigned here explicitly.
            myIndex += 1
            mySyntaxPosition += 1

            helpItem.Index = myIndex

            helpItem.DisplayName = "Help"
            ' The help switch names this command, "replsummary". The /showattr help item uses
            ' "showattr" in the same place.
            helpItem.Switch = "/help:replsummary"

            '******************************************
            '*** EXECUTE ON DOUBLE CLICK
            '******************************************
            helpItem.ExecuteOnDBLClick = True

            ' Only the help item uses the help background colour and sets ExecuteOnDBLClick and
            ' IsHelpItem.
            helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            helpItem.IsHelpItem = True
            ' The help item takes the base value globalNextSyntaxPosition_ itself, not
            ' mySyntaxPosition. Its position is therefore lower than every other option here,
            ' whose positions start at the base plus one.
            helpItem.SyntaxPosition = globalNextSyntaxPosition_

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = helpItem

            ' Count is set only after the last item is stored, as myIndex + 1. Here the indices
            ' run from 0 to 12, so Count is 13.
            .Count = myIndex + 1
        End With

    End Function

End Module

''' <summary>
''' The /showattr options are built with the same steps and the same counters, but with a different
''' list. DSA_List is required here, and Object list, Object list options and three attribute check
''' boxes come before the shared credential items. The help item ends up at index 14.
''' </summary>
Module RepAdmin_Show_Attributes

    '% INITIALIZE REPADMIN /SHOWATTR DATA
    Public Function InitializeRepAdminShowAttributesData() As MyCommandItemCollection

        ' A new collection is created on each call, with the same three flag settings as the
        ' /replsummary builder.
        InitializeRepAdminShowAttributesData = New MyCommandItemCollection

        With InitializeRepAdminShowAttributesData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim item As New MyCommandItem
            Dim helpItem As New MyCommandItem
            Dim myIndex As Integer = -1
            ' As above, options take the base plus 1 upward. With a base of 20, DSA_List gets 21,
            ' Object list (index 4) gets 25, and Retry failed DC binding (index 13) gets 34.
            Dim mySyntaxPosition As Integer = globalNextSyntaxPosition_

            '<INDEX 0>
            item = InitializeMyCommandItem()

            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            ' Unlike the /replsummary list, DSA_List is marked required here. Everything else
            ' about the item is the same.
            item.DisplayName = "DSA_List"

            '******************************************
            '*** IS REQUIRED
            '******************************************
            item.IsRequired = True

            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            '>COMBO BOX
            item.InputControlType = InputControlTypeEnum.ComboBox
            item.AutoQuote = True

            '>POPULATE COMBO BOX
            IncrementComboIndex(True, True)
            ' This token list is a separate copy of the /replsummary one. The DependencyPolicies
            ' on items 1 to 3 of this module refer to these tokens, so the two lists and their
            ' policies must be edited together.
            SetComboBoxData(item.ComboBoxItems, "All DSAs in the enterprise/forest/configuration set", "*", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "All DSAs in site", "site:", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "All GCs in the enterprise", "gc:", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "All DSAs hosting NC", "nc:", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "All DSAs hosting a partial copy of NC", "pnc:", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "All DSAs hosting a master copy of NC", "mnc:", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "FSMO PDC", "fsmo_pdc:", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "FSMO DNM", "fsmo_dnm:", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "FSMO Schema", "fsmo_schema:", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "FSMO RID", "fsmo_rid:", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "FSMO IM", "fsmo_im:", IncrementComboIndex(False, False))
            SetComboBoxData(item.ComboBoxItems, "FSMO ISTG", "fsmo_istg:", IncrementComboIndex(False, False))

            item.ForceTextValueColorToSwitchColor = True

            item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item

            '<INDEX 1>
            item = InitializeMyCommandItem()

            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            item.DisplayName = "Site name"
            ' The policy names the "site:" token from this module's DSA_List combo box.
            item.DependencyPolicies = "site:^1~2"

            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            '>TEXT BOX
            item.InputControlType = InputControlTypeEnum.TextBox
            item.AutoQuote = True

            '******************************************
            '*** IS REQUIRED
            '******************************************
            item.IsRequired = True
            '******************************************

            item.ConcatenateTextValueToPrevText = True

            item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item

            '<INDEX 2>
            item = InitializeMyCommandItem()

            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            item.DisplayName = "NC"
            ' The policy has three entries, one for each NC-related token in this module's combo
            ' box.
            item.DependencyPolicies = "nc:^1~2,pnc:^1~2,mnc:^1~2"

            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            '>TEXT BOX
            item.InputControlType = InputControlTypeEnum.TextBox
            item.AutoQuote = True

            '******************************************
            '*** IS REQUIRED
            '******************************************
            item.IsRequired = True
            item.ConcatenateTextValueToPrevText = True
            '******************************************

            item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item

            '<INDEX 3>
            item = InitializeMyCommandItem()

            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            item.DisplayName = "FSMO DN/RDN"
            ' As in /replsummary, only four of the six FSMO tokens are named in this policy.
            item.DependencyPolicies = "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2"

            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            '>TEXT BOX
            item.InputControlType = InputControlTypeEnum.TextBox
            item.AutoQuote = True

            item.ConcatenateTextValueToPrevText = True

            item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item

            '<INDEX 4>
            item = InitializeMyCommandItem()

            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            ' Object list is required, but it has no Switch and no AutoQuote, and it is not joined
            ' to the previous text. Its text is therefore added on its own.
            item.DisplayName = "Object list"

            '******************************************
            '*** IS REQUIRED
            '******************************************
            item.IsRequired = True
            '******************************************

            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            item.InputControlType = InputControlTypeEnum.TextBox

            item.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item


            '<INDEX 5>
            item = InitializeMyCommandItem()

            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            ' Object list options is likewise switchless and unquoted, but it is optional.
            item.DisplayName = "Object list options"

            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            '>TEXT BOX
            item.InputControlType = InputControlTypeEnum.TextBox

            '******************************************

            item.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition
            '******************************************

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item

            '<INDEX 6>
            item = InitializeMyCommandItem()

            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            item.DisplayName = "Attributes"
            ' The /atts: switch ends in a colon, so the typed text is joined to it through
            ' ConcatenateTextValueToPrevText.
            item.Switch = "/atts:"

            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            item.ConcatenateTextValueToPrevText = True
            item.InputControlType = InputControlTypeEnum.TextBox

            '******************************************

            item.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item

            '<INDEX 7>
            item = InitializeMyCommandItem()

            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            item.DisplayName = "Display all attribute values"
            ' Display all attribute values, Display one line per attribute value and Dump all blob
            ' are bare-switch check boxes on the group-4 background.
            item.Switch = "/allvalues"

            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            '>CHECK BOX
            item.InputControlType = InputControlTypeEnum.CheckBox

            '******************************************

            item.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item

            '<INDEX 8>
            item = InitializeMyCommandItem()

            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            item.DisplayName = "Display one line per attribute value"
            item.Switch = "/long"

            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            '>CHECK BOX
            item.InputControlType = InputControlTypeEnum.CheckBox

            '******************************************

            item.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item

            '<INDEX 9>
            item = InitializeMyCommandItem()

            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            item.DisplayName = "Dump all blob"
            item.Switch = "/dumpallblob"

            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            '>CHECK BOX
            item.InputControlType = InputControlTypeEnum.CheckBox

            '******************************************

            item.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item


            '<INDEX 10>
            item = InitializeMyCommandItem()

            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            item.DisplayName = "Home server DNS name"
            ' This repeats the /replsummary home server item, and it is likewise not auto-quoted.
            item.Switch = "/homeserver:"

            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            '>HOME SERVER SELECTOR
            item.InputControlType = InputControlTypeEnum.TextBox

            '******************************************

            item.ConcatenateTextValueToPrevText = True
            item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item


            '<INDEX 11>
            item = InitializeMyCommandItem()

            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            item.DisplayName = "Domain\User"
            item.AutoQuote = True
            ' The "/u:" text must match the DependencyPolicies of the password item below.
            item.Switch = "/u:"

            ' The group numbers 5, 6 and 74 match those used in the /replsummary module.
            Const SHARED_USER_GROUP As Integer = 5
            item.SharedValuesGroupIndex = SHARED_USER_GROUP


            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            item.ConcatenateTextValueToPrevText = True

            '>TEXT BOX
            item.InputControlType = InputControlTypeEnum.TextBox
            item.BrowseDialogType = BrowseDialogTypeStruct.Users

            '******************************************

            item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item

            '<INDEX 12>
            item = InitializeMyCommandItem()

            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            item.DisplayName = "User's password"
            ' The password is required, depends on the "/u:" switch and is shown as a password
            ' field.
            item.DependencyPolicies = "/u:^1~2"
            item.Switch = "/pw:"

            Const SHARED_PWD_GROUP As Integer = 6
            item.SharedValuesGroupIndex = SHARED_PWD_GROUP

            '******************************************
            '*** IS REQUIRED
            '******************************************
            item.IsRequired = True
            item.ConcatenateTextValueToPrevText = True

            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            '>TEXT BOX
            '>PASSWORD
            item.InputControlType = InputControlTypeEnum.TextBox
            item.IsPassword = True

            '******************************************

            item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item

            '<INDEX 13>
            item = InitializeMyCommandItem()

            myIndex += 1
            mySyntaxPosition += 1

            item.Index = myIndex
            item.DisplayName = "Retry failed DC binding"
            item.Switch = "/retry"

            '******************************************
            '*** INPUT CONTROL TYPE
            '******************************************

            '>CHECK BOX
            item.InputControlType = InputControlTypeEnum.CheckBox

            '******************************************

            Const SHARED_SERVER_CREDENTIAL_VALUES_GROUP As Integer = 74
            ' The retry item uses the same group number 74 as in /replsummary.
            item.SharedValuesGroupIndex = SHARED_SERVER_CREDENTIAL_VALUES_GROUP

            item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            item.SyntaxPosition = mySyntaxPosition

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = item

            '******************************************
            '<INDEX 14>
            '******************************************

            helpItem = New MyCommandItem

            myIndex += 1
            mySyntaxPosition += 1

            helpItem.Index = myIndex

            helpItem.DisplayName = "Help"
            ' The help switch names "showattr". The help item is built with New, as in the other
            ' module.
            helpItem.Switch = "/help:showattr"

            '******************************************
            '*** EXECUTE ON DOUBLE CLICK
            '******************************************
            helpItem.ExecuteOnDBLClick = True

            helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            helpItem.IsHelpItem = True
            ' As with the /replsummary help item, the help item takes the base position directly.
            helpItem.SyntaxPosition = globalNextSyntaxPosition_

            ReDim Preserve .Item(myIndex)
            .Item(myIndex) = helpItem

            ' The indices here run from 0 to 14, so Count is 15.
            .Count = myIndex + 1
        End With

    End Function

End Module
