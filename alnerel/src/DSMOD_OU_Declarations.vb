''' <summary>
''' Fills in place the ten-entry parameter list of the "DSMOD OU" node, which sits at slot 3 of
''' sub-collection 2 beneath the node chosen by parentIndeX_ in the global
''' ADCommandsVirtualListviewTrEE_. It sets the list-level fields, allocates the item array, then
''' builds each MyCommandItem in a local and stores it in the slot equal to its Index.
''' SyntaxPosition is Index plus 3 throughout, so the OU DN comes at 3 and Help at 12. The layout
''' matches the Group list, minus the SAM, group-type and membership entries.
''' </summary>
Module DSMOD_OU_Declarations
    '-- Function to set DSMOD OU ADSI commands structure
    '----------------------------------------------------

    Public Function InitializeDSMODOU(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        '-- Initialize Sub-Command Collection Section
        '---------------------------------------------------------------------
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection.Count = 10
        ' The long path is repeated on each of these lines, so the slot 3 here, in the allocation
        ' below and in the With target must all stay the same.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        '---------------------------------------------------------------------
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection.IsEndOfBranch = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection.CurrentlySelectedItemIndex = -1 'NOT ANY ITEM IS SELECTED
        ' The same path with slot 2 holds "DSMOD Group" and with slot 7 holds "DSMOD Partition",
        ' so slot 3 is this list's place in the tree.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection.ParentName = "DSMOD OU"

        ' Bound 9 gives slots 0 to 9, the ten entries that the Count of 10 above declares. The
        ' array must exist before the With block writes to .Item(n).
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection.Item = New MyCommandItem(9) {}

        ' Every .Item(n) assignment inside this block targets the collection resolved here. Each
        ' local item is filled first and then stored, so a slot is only set once its item is
        ' complete.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SubCommandsCollection

            '-- OU DN(s)
            '-------------
            Dim _ouDNtypeParam As New MyCommandItem
            ' This is the positional argument: it has no Switch and sits at SyntaxPosition 3. It
            ' is the only entry in this list marked IsRequired.
            With _ouDNtypeParam
                .DisplayName = "OU DN(s)"
                .Index = 0
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 3
                .IsRequired = True
            End With
            .Item(0) = _ouDNtypeParam
            '--------------

            '-- Description
            '---------------
            Dim _usersdescriptionCommand As New MyCommandItem
            ' Description is the only attribute this list edits, so the connection entries start
            ' at Index 2 and position 5 instead of the Group list's 7 and 10.
            With _usersdescriptionCommand
                .DisplayName = "Description"
                .Switch = "-desc"
                .Index = 1
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 4
            End With
            .Item(1) = _usersdescriptionCommand


            '-- DSMOD Server
            '------------------------
            Dim _dsmodserverCommand As New MyCommandItem
            ' Server ("-s") and Domain ("-d") name each other's switch, wrapped in hyphens, in
            ' ExclusiveList. Shared group numbers 68 to 71 match those given to the same switches
            ' in the Group and Partition lists.
            With _dsmodserverCommand
                .DisplayName = "Server"
                .Switch = "-s"
                .Index = 2
                .SharedValuesGroupIndex = 68
                .InputControlType = InputControlTypeEnum.TextBox
                .ExclusiveList = "-d-"
                ' This list uses colour group 3 for connection items and group 4 for the mode
                ' items. The Group list uses groups 4 and 5 for the same sections.
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 5
            End With
            .Item(2) = _dsmodserverCommand

            '-- DSMOD Domain
            '-------------------------
            Dim _dsmodDomainCommand As New MyCommandItem
            With _dsmodDomainCommand
                .DisplayName = "Domain"
                .Switch = "-d"
                .Index = 3
                .SharedValuesGroupIndex = 69
                .InputControlType = InputControlTypeEnum.TextBox
                .ExclusiveList = "-s-"
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 6
            End With
            .Item(3) = _dsmodDomainCommand

            '-- DSMOD User
            '------------------------
            Dim _dsmoduserCommand As New MyCommandItem
            With _dsmoduserCommand
                .DisplayName = "Connect as User"
                .Switch = "-u"
                .Index = 4
                .SharedValuesGroupIndex = 70
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 7
            End With
            .Item(4) = _dsmoduserCommand

            '-- Password
            '--------------
            Dim _passwordCommand As New MyCommandItem
            With _passwordCommand
                .DisplayName = "Password"
                .Switch = "-p"
                ' IsPassword is set only on this entry. Here it comes before Index, but the order
                ' of assignments inside the With block makes no difference.
                .IsPassword = True
                .Index = 5
                .SharedValuesGroupIndex = 71
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 8
            End With
            .Item(5) = _passwordCommand

            '-- Continuous MODE
            '---------------------
            Dim _continuModeCommand As New MyCommandItem
            ' Continuous mode carries no SharedValuesGroupIndex, while the quiet mode below
            ' carries 72.
            With _continuModeCommand
                .DisplayName = "Continuous Mode"
                .Switch = "-c"
                .Index = 6
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .SyntaxPosition = 9
            End With
            .Item(6) = _continuModeCommand


            '-- Quiet MODE
            '---------------------
            Dim _quietModeCommand As New MyCommandItem
            With _quietModeCommand
                .DisplayName = "Quiet Mode"
                .Switch = "-q"
                .Index = 7
                .SharedValuesGroupIndex = 72
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .SyntaxPosition = 10
            End With
            .Item(7) = _quietModeCommand

            '-- UC - UCI - UCO
            '---------------------
            Dim _ucUciUcoTypeCommand As New MyCommandItem
            With _ucUciUcoTypeCommand
                .DisplayName = "Input/Output Format"
                ' The switch is left empty and comes from the chosen combo entry; for example,
                ' selecting "UCI" (slot 2) supplies -uci. The array bound of 2 and the Count of 3
                ' must stay in step.
                .Switch = ""
                .Index = 8
                .InputControlType = InputControlTypeEnum.ComboBox
                ' This item forces the switch colour on its value because the chosen value is
                ' itself a switch.
                .ForceTextValueColorToSwitchColor = True
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .SyntaxPosition = 11


                '- Combobox Items
                '-------------------------------------------------
                With .ComboBoxItems
                    .Item = New MyComboBoxItemStruct(2) {}
                    .Count = 3
                    .Item(0).DisplayName = "UC"
                    .Item(0).Switch = "-uc"
                    .Item(1).DisplayName = "UCO"
                    .Item(1).Switch = "-uco"
                    .Item(2).DisplayName = "UCI"
                    .Item(2).Switch = "-uci"
                End With
                '-------------------------------------------------

            End With
            .Item(8) = _ucUciUcoTypeCommand

            '-- Help
            '-------------
            Dim _helpCommand As New MyCommandItem
            ' Help takes the last slot, 9, and the last position, 12. It has no InputControlType,
            ' and both ExecuteOnDBLClick and IsHelpItem are set on it.
            With _helpCommand
                .DisplayName = "Help"
                .Switch = "/?"
                .Index = 9
                .ExecuteOnDBLClick = True
                .IsHelpItem = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .SyntaxPosition = 12
            End With
            .Item(9) = _helpCommand

        End With

    End Function


End Module
