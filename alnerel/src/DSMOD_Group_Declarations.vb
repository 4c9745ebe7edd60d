''' <summary>
''' Fills in place the ten-entry parameter list of the "DSMOD OU" node, which sits at slot 3 of
''' sub-collection 2 beneath the node chosen by parentIndeX_ in the global
''' ADCommandsVirtualListviewTrEE_. It sets the list-level fields, allocates the item array, then
''' builds each MyCommandItem in a local and stores it in the slot equal to its Index.
''' SyntaxPosition is Index plus 3 throughout, so the OU DN comes at 3 and Help at 12. The layout
''' matches the Group list, minus the SAM, group-type and membership entries.
''' </summary>
Module DSMOD_Group_Declarations
    '-- Function to set DSMOD Group ADSI commands structure
    '-------------------------------------------------------

    Public Function InitializeDSMODGroup(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        '-- Initialize Sub-Command Collection Section
        '---------------------------------------------------------------------
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Count = 15
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        '---------------------------------------------------------------------
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.IsEndOfBranch = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.CurrentlySelectedItemIndex = -1 'NOT ANY ITEM IS SELECTED
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.ParentName = "DSMOD Group"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item = New MyCommandItem(14) {}

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection


            '-- GroupDN(s)
            '--------------
            Dim _dsmodgroupDnTypeParam As New MyCommandItem
            With _dsmodgroupDnTypeParam
                .DisplayName = "Group DN(s)"
                .Index = 0
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 3
                .IsRequired = True
            End With
            .Item(0) = _dsmodgroupDnTypeParam
            '--------------

            '-- SAM Name
            '-------------------
            Dim _samNameCommand As New MyCommandItem
            With _samNameCommand
                .DisplayName = "SAM Name"
                .Switch = "-samid"
                .Index = 1
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 4
            End With
            .Item(1) = _samNameCommand


            '-- Description
            '---------------
            Dim _groupDescriptionCommand As New MyCommandItem
            With _groupDescriptionCommand
                .DisplayName = "Description"
                .Switch = "-desc"
                .Index = 2
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 5
            End With
            .Item(2) = _groupDescriptionCommand


            '-- Security
            '------------
            Dim _groupsecurityCommand As New MyCommandItem
            With _groupsecurityCommand
                .DisplayName = "Security Group"
                .Switch = "-secgrp"
                .Index = 3
                .InputControlType = InputControlTypeEnum.ComboBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 6
                .ComboBoxItems = yesNoCombO_

            End With
            .Item(3) = _groupsecurityCommand


            '-- Scope
            '---------
            Dim _scopeCommand As New MyCommandItem
            With _scopeCommand
                .DisplayName = "Scope"
                .Switch = "-scope"
                .Index = 4
                .InputControlType = InputControlTypeEnum.ComboBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 7

                '- ComboBox Items
                '------------------
                With .ComboBoxItems
                    .Item = New MyComboBoxItemStruct(2) {}
                    .Count = 3
                    .Item(0).DisplayName = "Domain Local"
                    .Item(0).Switch = "l"
                    .Item(1).DisplayName = "Global"
                    .Item(1).Switch = "g"
                    .Item(2).DisplayName = "Universal"
                    .Item(2).Switch = "u"
                End With
                '-----------------
            End With
            .Item(4) = _scopeCommand


            '-- Add/Change/Remove Memmber
            '----------------------------------------
            Dim _addChangeRemoveMemberCommand As New MyCommandItem
            With _addChangeRemoveMemberCommand
                .DisplayName = "Add/Change/Remove Member"
                .Index = 5
                .InputControlType = InputControlTypeEnum.ComboBox

                '- ComboBox Items
                '------------------
                .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
                .ComboBoxItems.Count = 3
                .ComboBoxItems.Item(0).DisplayName = "Add member"
                .ComboBoxItems.Item(0).Switch = "-addmbr"
                .ComboBoxItems.Item(1).DisplayName = "Change member"
                .ComboBoxItems.Item(1).Switch = "-chmbr"
                .ComboBoxItems.Item(2).DisplayName = "Remove member"
                .ComboBoxItems.Item(2).Switch = "-rmmbr"

                .ForceTextValueColorToSwitchColor = True
                '-----------------
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 8
            End With
            .Item(5) = _addChangeRemoveMemberCommand


            '-- Member(s)
            '---------------------------------------
            Dim _membersCommand As New MyCommandItem
            With _membersCommand
                .DisplayName = "Member(s)"
                .Index = 6
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 9
            End With
            .Item(6) = _membersCommand


            '-- DSMOD Server
            '------------------------
            Dim _dsmodserverCommand As New MyCommandItem
            With _dsmodserverCommand
                .DisplayName = "Server"
                .Switch = "-s"
                .Index = 7
                .SharedValuesGroupIndex = 68
                .InputControlType = InputControlTypeEnum.TextBox
                .ExclusiveList = "-d-"
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 10
            End With
            .Item(7) = _dsmodserverCommand

            '-- DSMOD Domain
            '-------------------------
            Dim _dsmodDomainCommand As New MyCommandItem
            With _dsmodDomainCommand
                .DisplayName = "Domain"
                .Switch = "-d"
                .Index = 8
                .SharedValuesGroupIndex = 69
                .InputControlType = InputControlTypeEnum.TextBox
                .ExclusiveList = "-s-"
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 11
            End With
            .Item(8) = _dsmodDomainCommand


            '-- Connect as User
            '-----------------------
            Dim _useItemcommand As New MyCommandItem
            With _useItemcommand
                .DisplayName = "Connect as User"
                .Switch = "-u"
                .Index = 9
                .SharedValuesGroupIndex = 70
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 12
            End With
            .Item(9) = _useItemcommand

            '-- Password
            '---------------------
            Dim _passwordCommand As New MyCommandItem
            With _passwordCommand
                .DisplayName = "Password"
                .Switch = "-p"
                .Index = 10
                .SharedValuesGroupIndex = 71
                .InputControlType = InputControlTypeEnum.TextBox
                .IsPassword = True
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 13
            End With
            .Item(10) = _passwordCommand

            '-- Continuous MODE
            '---------------------
            Dim _continuModeCommand As New MyCommandItem
            With _continuModeCommand
                .DisplayName = "Continuous Mode"
                .Switch = "-c"
                .Index = 11
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
                .SyntaxPosition = 14
            End With
            .Item(11) = _continuModeCommand


            '-- Quiet MODE
            '---------------------
            Dim _quietModeCommand As New MyCommandItem
            With _quietModeCommand
                .DisplayName = "Quiet Mode"
                .Switch = "-q"
                .Index = 12
                .SharedValuesGroupIndex = 72
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
                .SyntaxPosition = 15
            End With
            .Item(12) = _quietModeCommand


            '-- UC - UCI - UCO
            '---------------------
            Dim _ucUciUcoTypeCommand As New MyCommandItem
            With _ucUciUcoTypeCommand
                .DisplayName = "Input/Output Format"
                .Switch = ""
                .Index = 13
                .InputControlType = InputControlTypeEnum.ComboBox
                .ForceTextValueColorToSwitchColor = True
                .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
                .SyntaxPosition = 16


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
            .Item(13) = _ucUciUcoTypeCommand


            '-- Help
            '---------------------------------------
            Dim _helpCommand As New MyCommandItem
            With _helpCommand
                .DisplayName = "Help"
                .Switch = "/?"
                .Index = 14
                .ExecuteOnDBLClick = True
                .IsHelpItem = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .SyntaxPosition = 17
            End With
            .Item(14) = _helpCommand

        End With

    End Function


End Module
