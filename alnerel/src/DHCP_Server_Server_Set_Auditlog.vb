''' <summary>
''' Builds and returns a new leaf collection of seven command items for setting a DHCP server's
''' audit log: a shared target-server box, four text boxes for log folder, size limit, free-space
''' floor and check interval, an Enable/Disable mode combo box, and a Help switch. Each item is
''' filled inside a With block and then appended by growing the Item array by one slot, so its array
''' slot always equals its Index. Two counters run side by side, one for the slot and one for the
''' syntax position. Count is set only after the last append.
''' </summary>
Module DHCP_Server_Server_Set_Auditlog
    ''' <summary>
    ''' The collection is built fresh on each call and is not attached to any tree here, so the
    ''' caller decides where it is stored.
    ''' </summary>
    Public Function InitializeNetshDHCPServerServerSetAuditLogData() As MyCommandItemCollection
        Dim subCommandItem As New MyCommandItem
        Dim subCommandsCollection As New MyCommandItemCollection
        With subCommandsCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 is not a valid item slot, so the collection starts with nothing selected.
            .CurrentlySelectedItemIndex = -1
            ' subItemIndeX starts at -1 so its first increment gives slot 0, and the syntax
            ' counter below starts at 5 so its first increment gives 6.
            Dim subItemIndeX As Integer = -1
            Dim seQuencialIndeX As Integer = 5

            subCommandItem = InitializeMyCommandItem()

            subItemIndeX += 1
            seQuencialIndeX += 1
            With subCommandItem
                .Index = subItemIndeX
                .DisplayName = "target server"
                .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' The target server keeps fixed position 4 instead of the counter, so the value 6
                ' reached in this step goes unused and the next item starts at 7.
                .SyntaxPosition = 4
            End With
            ' Preserve keeps the items already stored while one slot is added; without it every
            ' earlier item would be cleared.
            ReDim Preserve .Item(subItemIndeX)
            .Item(subItemIndeX) = subCommandItem

            '=====================================================
            subCommandItem = InitializeMyCommandItem()

            subItemIndeX += 1
            seQuencialIndeX += 1
            With subCommandItem
                .Index = subItemIndeX
                .DisplayName = "New Audit Path"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                ' Positions run 7 here, then 8, 9, 10 and 11 for the following items and 12 for
                ' Help, so inserting or moving an item shifts every later position.
                .SyntaxPosition = seQuencialIndeX
            End With
            ReDim Preserve .Item(subItemIndeX)
            .Item(subItemIndeX) = subCommandItem

            '=====================================================
            subCommandItem = InitializeMyCommandItem()

            subItemIndeX += 1
            seQuencialIndeX += 1
            With subCommandItem
                .Index = subItemIndeX
                .DisplayName = "maximum log file size (MB)"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .SyntaxPosition = seQuencialIndeX
            End With
            ReDim Preserve .Item(subItemIndeX)
            .Item(subItemIndeX) = subCommandItem

            '=====================================================
            subCommandItem = InitializeMyCommandItem()

            subItemIndeX += 1
            seQuencialIndeX += 1
            With subCommandItem
                .Index = subItemIndeX
                .DisplayName = "mimimum space on disk (MB)"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .SyntaxPosition = seQuencialIndeX
            End With
            ReDim Preserve .Item(subItemIndeX)
            .Item(subItemIndeX) = subCommandItem

            '=====================================================
            subCommandItem = InitializeMyCommandItem()

            subItemIndeX += 1
            seQuencialIndeX += 1
            With subCommandItem
                .Index = subItemIndeX
                .DisplayName = "disk check interval (minutes)"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .SyntaxPosition = seQuencialIndeX
            End With
            ReDim Preserve .Item(subItemIndeX)
            .Item(subItemIndeX) = subCommandItem

            '=====================================================
            subCommandItem = InitializeMyCommandItem()

            subItemIndeX += 1
            seQuencialIndeX += 1
            With subCommandItem
                .Index = subItemIndeX
                .DisplayName = "audit log mode"
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                ' IncrementComboIndex is called once with (True, True) before any entry is added,
                ' then once per entry with (False, False) to supply that entry's index argument.
                IncrementComboIndex(True, True)
                SetComboBoxData(.ComboBoxItems, "Enable", "enable", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "Disable", "disable", IncrementComboIndex(False, False))
                .ForceTextValueColorToSwitchColor = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = seQuencialIndeX
            End With
            ReDim Preserve .Item(subItemIndeX)
            .Item(subItemIndeX) = subCommandItem

            ' Help is created with New rather than InitializeMyCommandItem, and it sets Switch and
            ' IsHelpItem instead of an input control type.
            Dim optionalSubCommandItem As New MyCommandItem
            With optionalSubCommandItem
                subItemIndeX += 1
                seQuencialIndeX += 1
                .Index = subItemIndeX
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = seQuencialIndeX
            End With
            ReDim Preserve .Item(subItemIndeX)
            .Item(subItemIndeX) = optionalSubCommandItem
            ' Count must equal the array length: six increments from -1 leave the last slot at 6,
            ' so Count is 7.
            .Count = subItemIndeX + 1

            Return subCommandsCollection
        End With
    End Function 'InitializeNetshDHCPServerServerSetAuditLogData
End Module
