''' <summary>
''' Builds the option list for the replication partners report: a MyCommandItemCollection holding,
''' in order, a DSA list combo box, text boxes tied to the combo's prefixes, report check boxes,
''' connection and credential options, and a trailing help item. Each option is made by
''' InitializeMyCommandItem and filled in inside a With block. It then gets the next index and
''' syntax position and is appended by growing the Item array with ReDim Preserve, so array slot,
''' Index and Count stay in step. Syntax positions count up from globalNextSyntaxPosition_, which
''' the function reads but never changes. The finished collection is returned whole, with no item
''' selected.
''' </summary>
Module RepAdmin_Show_ReplPartners
    Function InitializeRepAdminShowReplPartnersData() As MyCommandItemCollection
        Dim itemData As New MyCommandItemCollection
        Dim tmpMyCommandItemCollection As MyCommandItemCollection
        With itemData
            ' These three collection flags are set once here, before any item exists, and are not
            ' touched again by the item blocks below.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1 'this is to help hightlight the item data based on the currently selected item.

            Dim newMyCommandItem As New MyCommandItem
            ' Starting at -1 lets every block use the same increment-then-assign step: the first
            ' option lands in slot 0, the second in slot 1, and so on, with no special case for
            ' the first item.
            Dim itemIndex As Integer = -1
            ' Positions run upward from globalNextSyntaxPosition_. The first option gets base + 1 and
            ' the retry option gets base + 18. Inserting an option shifts every later position by
            ' one.
            Dim tmpSyntaxPosition As Integer = globalNextSyntaxPosition_

            newMyCommandItem = InitializeMyCommandItem()
            ' Index and syntax position are bumped together, so for ordinary options the position
            ' is always the base plus one more than the index (index 0 gets base + 1).
            itemIndex += 1 : tmpSyntaxPosition += 1
            With newMyCommandItem
                '/showrepl
                .Index = itemIndex : .DisplayName = "DSA_List" : .InputControlType = InputControlTypeEnum.ComboBox : .IsRequired = True : .AutoQuote = True
                ' The return value of this first call is discarded. It runs before any
                ' SetComboBoxData call, and each later call's return value becomes the index of
                ' the entry being added.
                IncrementComboIndex(True, True)
                ' The second argument (here "*", below "site:", "nc:" and so on) is the value a
                ' DependencyPolicies string refers to. Renaming a value means updating the text
                ' boxes further down that list it. The order of these calls fixes the order of the
                ' entries in the combo box.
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
                ' Unlike the show-proxy builder, this combo box is IsRequired, so a DSA list
                ' choice is mandatory for this report.
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : .SyntaxPosition = tmpSyntaxPosition
            End With
            ' ReDim Preserve resizes Item to itemIndex + 1 slots and keeps the items already
            ' stored. With itemIndex 0 the array has exactly one slot, which receives the combo
            ' box.
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = newMyCommandItem


            newMyCommandItem = InitializeMyCommandItem()
            itemIndex += 1 : tmpSyntaxPosition += 1
            ' This box is IsRequired and its policy names only the "site:" combo value. Both NC
            ' and site boxes also set ConcatenateTextValueToPrevText.
            With newMyCommandItem
                'Specifies a site by name (site:) for the purposes of a replication.
                .Index = itemIndex : .DisplayName = "Site name" : .DependencyPolicies = "site:^1~2" : .InputControlType = InputControlTypeEnum.TextBox : .AutoQuote = True : .IsRequired = True : .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : .SyntaxPosition = tmpSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = newMyCommandItem


            newMyCommandItem = InitializeMyCommandItem()
            itemIndex += 1 : tmpSyntaxPosition += 1
            ' One text box serves three combo values: nc:, pnc: and mnc:. Its policy lists all
            ' three, comma-separated, each with the same suffix as the site box.
            With newMyCommandItem
                'Specifies the naming context (nc:) from the selected DC.
                .Index = itemIndex : .DisplayName = "NC" : .DependencyPolicies = "nc:^1~2,pnc:^1~2,mnc:^1~2" : .InputControlType = InputControlTypeEnum.TextBox : .AutoQuote = True : .IsRequired = True : .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : .SyntaxPosition = tmpSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = newMyCommandItem


            newMyCommandItem = InitializeMyCommandItem()
            itemIndex += 1 : tmpSyntaxPosition += 1
            ' The policy lists fsmo_pdc:, fsmo_rid:, fsmo_im: and fsmo_istg:. Unlike the site and
            ' NC boxes, this box does not set IsRequired.
            With newMyCommandItem
                'Specifies the Flexible Single Master Operation (FSMO-PDC|FSMO-DNM|FSMO-Schema|FSMO-RID|FSMO-IM|FSMO-ISTG) name (fsmo_pdc:). Use this option to select all objects that are FSMOs.
                .Index = itemIndex : .DisplayName = "FSMO DN/RDN" : .DependencyPolicies = "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2" : .InputControlType = InputControlTypeEnum.TextBox : .AutoQuote = True : .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : .SyntaxPosition = tmpSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = newMyCommandItem


            'Specifies partnerguid_string is a string denoting an objectGUID of a replication partner object
            newMyCommandItem = InitializeMyCommandItem()
            itemIndex += 1 : tmpSyntaxPosition += 1
            With newMyCommandItem
                ' This box has no switch, no DependencyPolicies and no IsRequired flag. It only
                ' sets AutoQuote, and it shares group 1 colouring with the DSA list boxes above.
                .Index = itemIndex : .DisplayName = "Source DSA object GUID" : .InputControlType = InputControlTypeEnum.TextBox : .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : .SyntaxPosition = tmpSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = newMyCommandItem


            newMyCommandItem = InitializeMyCommandItem()
            itemIndex += 1 : tmpSyntaxPosition += 1
            With newMyCommandItem
                'Naming context
                .Index = itemIndex : .DisplayName = "Naming context" : .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_ : .SyntaxPosition = tmpSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = newMyCommandItem


            newMyCommandItem = InitializeMyCommandItem()
            itemIndex += 1 : tmpSyntaxPosition += 1
            With newMyCommandItem
                'Verbose
                .Index = itemIndex : .DisplayName = "Verbose" : .Switch = "/verbose" : .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_ : .SyntaxPosition = tmpSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = newMyCommandItem

            'No cache
            itemIndex += 1 : tmpSyntaxPosition += 1
            With newMyCommandItem
                .Index = itemIndex : .DisplayName = "No cache" : .Switch = "/nocache" : .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_ : .SyntaxPosition = tmpSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = newMyCommandItem

            'repsto
            newMyCommandItem = InitializeMyCommandItem()
            itemIndex += 1 : tmpSyntaxPosition += 1
            With newMyCommandItem
                'Replicates To
                .Index = itemIndex : .DisplayName = "Replicates to" : .Switch = "/repsto" : .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_ : .SyntaxPosition = tmpSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = newMyCommandItem


            newMyCommandItem = InitializeMyCommandItem()
            itemIndex += 1 : tmpSyntaxPosition += 1
            With newMyCommandItem
                'Display Connection Objects
                .Index = itemIndex : .DisplayName = "Display Connection Objects" : .Switch = "/conn" : .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_ : .SyntaxPosition = tmpSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = newMyCommandItem


            newMyCommandItem = InitializeMyCommandItem()
            itemIndex += 1 : tmpSyntaxPosition += 1
            With newMyCommandItem
                'Display All Replication Partners
                .Index = itemIndex : .DisplayName = "Display All Replication Partners" : .Switch = "/all" : .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_ : .SyntaxPosition = tmpSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = newMyCommandItem


            newMyCommandItem = InitializeMyCommandItem()
            itemIndex += 1 : tmpSyntaxPosition += 1
            With newMyCommandItem
                'Errors Only
                .Index = itemIndex : .DisplayName = "Errors Only" : .Switch = "/errorsonly" : .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_ : .SyntaxPosition = tmpSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = newMyCommandItem


            newMyCommandItem = InitializeMyCommandItem()
            itemIndex += 1 : tmpSyntaxPosition += 1
            With newMyCommandItem
                'Inter Site
                .Index = itemIndex : .DisplayName = "Inter Site" : .Switch = "/intersite" : .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_ : .SyntaxPosition = tmpSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = newMyCommandItem


            newMyCommandItem = InitializeMyCommandItem()
            itemIndex += 1 : tmpSyntaxPosition += 1
            With newMyCommandItem
                'csv
                .Index = itemIndex : .DisplayName = "csv format" : .Switch = "/csv" : .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_ : .SyntaxPosition = tmpSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = newMyCommandItem


            'Runs the command on the source domain controller you specify with fully qualified host name <FQHN>.
            newMyCommandItem = InitializeMyCommandItem()
            itemIndex += 1 : tmpSyntaxPosition += 1
            With newMyCommandItem
                ' The switch ends in a colon and ConcatenateTextValueToPrevText is set. The same
                ' pairing appears on the /u: and /pw: items below.
                .Index = itemIndex : .DisplayName = "Home server DNS name" : .Switch = "/homeserver:" : .InputControlType = InputControlTypeEnum.TextBox : .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : .SyntaxPosition = tmpSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = newMyCommandItem

            'Uses alternate credentials when making a connection to a DC.
            'Specify the user as domain\user. This option is valid when you use any option that enables a remote connection to a specified DC.
            newMyCommandItem = InitializeMyCommandItem()
            itemIndex += 1 : tmpSyntaxPosition += 1
            With newMyCommandItem
                ' SharedValuesGroupIndex 5 is the same number the user option uses in the
                ' show-proxy builder. The password item below uses 6 and the retry item uses 74,
                ' again matching that builder, so the numbers must be changed in both places
                ' together.
                .Index = itemIndex : .DisplayName = "Domain\User" : .Switch = "/u:" : .AutoQuote = True : .SharedValuesGroupIndex = 5 : .ConcatenateTextValueToPrevText = True
                .InputControlType = InputControlTypeEnum.TextBox : .BrowseDialogType = BrowseDialogTypeStruct.Users
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : .SyntaxPosition = tmpSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = newMyCommandItem


            'Uses the alternate password when making a connection to a DC.
            'Use * to be prompted for a password. This option is valid when you use any option that enables a remote connection to a specified DC.
            newMyCommandItem = InitializeMyCommandItem()
            itemIndex += 1 : tmpSyntaxPosition += 1
            With newMyCommandItem
                ' The password item names the "/u:" switch in its policy and is IsRequired.
                ' IsPassword is set on top of the TextBox control type.
                .Index = itemIndex : .DisplayName = "User's password" : .DependencyPolicies = "/u:^1~2" : .Switch = "/pw:" : .SharedValuesGroupIndex = 6 : .IsRequired = True : .ConcatenateTextValueToPrevText = True
                .InputControlType = InputControlTypeEnum.TextBox : .IsPassword = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : .SyntaxPosition = tmpSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = newMyCommandItem

            newMyCommandItem = InitializeMyCommandItem()
            itemIndex += 1 : tmpSyntaxPosition += 1
            With newMyCommandItem
                'Retry failed DC binding
                .Index = itemIndex : .DisplayName = "Retry failed DC binding" : .Switch = "/retry" : .InputControlType = InputControlTypeEnum.CheckBox : .SharedValuesGroupIndex = 74
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : .SyntaxPosition = tmpSyntaxPosition
            End With
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = newMyCommandItem


            ' The help item is built with New rather than InitializeMyCommandItem. It takes the
            ' final index, 18, and ExecuteOnDBLClick ties its "/help:showrepl" switch to a
            ' double-click.
            Dim helpItem As New MyCommandItem
            itemIndex += 1 : tmpSyntaxPosition += 1
            With helpItem
                .Index = itemIndex : .DisplayName = "Help" : .Switch = "/help:showrepl" : .ExecuteOnDBLClick = True
                ' Uses globalNextSyntaxPosition_ itself rather than tmpSyntaxPosition. Help therefore
                ' sits at the base position, ahead of base + 1, even though it takes the last
                ' index.
                .PermanentBgColor = globalHelpItemBackgroundColoR_ : .IsHelpItem = True : .SyntaxPosition = globalNextSyntaxPosition_
            End With
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = helpItem


            ' Count is one more than the last index. With indices 0 to 18 that is 19, matching the
            ' length of Item after the last ReDim Preserve.
            .Count = itemIndex + 1

            tmpMyCommandItemCollection = itemData

        End With
        ' The function returns through its own name; tmpMyCommandItemCollection holds the same
        ' collection that was built up as itemData.
        InitializeRepAdminShowReplPartnersData = tmpMyCommandItemCollection
    End Function
End Module
