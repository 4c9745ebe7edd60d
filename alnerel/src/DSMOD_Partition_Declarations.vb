''' <summary>
''' Fills in place the eleven-entry parameter list of the "DSMOD Partition" node, which sits at slot
''' 7 of sub-collection 2 beneath the node chosen by parentIndeX_ in ADCommandsVirtualListviewTrEE_.
''' It sets the list fields and allocates an array with bound 10, then builds each MyCommandItem in
''' a local and stores it in the slot equal to its Index. SyntaxPosition is Index plus 3 throughout,
''' from the partition DN at 3 to Help at 13. The nested collections on the path and the global
''' colours must already exist.
''' </summary>
Module DSMOD_Partition_Declarations
    '-- Function to set DSMOD Partition ADSI commands structure
    '------------------------------------------------------------

    Public Function InitializeDSMODPartition(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        '-- Initialize Sub-Command Collection Section
        '---------------------------------------------------------------------
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Count = 11
        ' All of these lines repeat the same path ending in slot 7. Changing the slot on only some
        ' of them would split this list's settings across two nodes.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        '---------------------------------------------------------------------
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.IsEndOfBranch = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.CurrentlySelectedItemIndex = -1 'NOT ANY ITEM IS SELECTED
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.ParentName = "DSMOD Partition"
        ' Bound 10 gives slots 0 to 10, matching the Count of 11 set above. The .Item(n) writes in
        ' the With block below need this array to exist first.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item = New MyCommandItem(10) {}

        ' The collection is resolved once here. Each item that follows is filled in a local and
        ' then stored at the slot matching its Index.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection

            '-- Partition DN(s)
            '----------------------
            Dim _partitionDnTypeParam As New MyCommandItem
            ' This is the positional argument. It has no Switch, sits at SyntaxPosition 3, and is
            ' the only entry here marked IsRequired.
            With _partitionDnTypeParam
                .DisplayName = "Partition DN(s)"
                .Index = 0
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 3
                .IsRequired = True
            End With
            .Item(0) = _partitionDnTypeParam
            '--------------

            '-- Quota Deafult
            '-------------------
            Dim _quotaDefaultCommand As New MyCommandItem
            ' The two quota entries are plain text boxes under their own switches, -qdefault and
            ' -qtmbstnwt. They use colour group 1 like the DN.
            With _quotaDefaultCommand
                .DisplayName = "Quota Default"
                .Switch = "-qdefault"
                .Index = 1
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 4
            End With
            .Item(1) = _quotaDefaultCommand


            '-- Quota Tombstone Week
            '-------------------------
            Dim _quotaTombstoneWeekCommand As New MyCommandItem
            With _quotaTombstoneWeekCommand
                .DisplayName = "Quota tombstone Wt"
                .Switch = "-qtmbstnwt"
                .Index = 2
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 5
            End With
            .Item(2) = _quotaTombstoneWeekCommand


            '-- DSMOD Server
            '------------------------
            Dim _dsmodserverCommand As New MyCommandItem
            ' Server and Domain list each other's switch, wrapped in hyphens, in ExclusiveList.
            ' They keep the shared group numbers 68 and 69 used for these switches in the Group
            ' and OU lists.
            With _dsmodserverCommand
                .DisplayName = "Server"
                .Switch = "-s"
                .Index = 3
                .SharedValuesGroupIndex = 68
                .InputControlType = InputControlTypeEnum.TextBox
                .ExclusiveList = "-d-"
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 6
            End With
            .Item(3) = _dsmodserverCommand

            '-- DSMOD Domain
            '-------------------------
            Dim _dsmodDomainCommand As New MyCommandItem
            With _dsmodDomainCommand
                .DisplayName = "Domain"
                .Switch = "-d"
                .Index = 4
                .SharedValuesGroupIndex = 69
                .InputControlType = InputControlTypeEnum.TextBox
                .ExclusiveList = "-s-"
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 7
            End With
            .Item(4) = _dsmodDomainCommand


            '-- Connect as User
            '-----------------------
            Dim _useItemcommand As New MyCommandItem
            With _useItemcommand
                .DisplayName = "Connect as User"
                .Switch = "-u"
                .Index = 5
                .SharedValuesGroupIndex = 70
                ' This is the only item across the three lists that sets a BrowseDialogType, here
                ' Users.
                .BrowseDialogType = BrowseDialogTypeStruct.Users
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 8
            End With
            .Item(5) = _useItemcommand

            '-- Password
            '-------------
            Dim _passwordCommand As New MyCommandItem
            With _passwordCommand
                .DisplayName = "Password"
                .Switch = "-p"
                .Index = 6
                .SharedValuesGroupIndex = 71
                .InputControlType = InputControlTypeEnum.TextBox
                ' IsPassword is set only on this entry. The shared group number 71 matches the
                ' password entries in the other two lists.
                .IsPassword = True
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .AutoQuote = True
                .SyntaxPosition = 9
            End With
            .Item(6) = _passwordCommand


            '-- Continuous MODE
            '---------------------
            Dim _continuModeCommand As New MyCommandItem
            ' Here the mode items use colour group 2, where the Group list uses 5 and the OU list
            ' uses 4.
            With _continuModeCommand
                .DisplayName = "Continuous Mode"
                .Switch = "-c"
                .Index = 7
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 10
            End With
            .Item(7) = _continuModeCommand


            '-- Quiet MODE
            '---------------------
            Dim _quietModeCommand As New MyCommandItem
            With _quietModeCommand
                .DisplayName = "Quiet Mode"
                .Switch = "-q"
                .Index = 8
                ' Quiet mode carries shared group 72, while continuous mode above has no
                ' SharedValuesGroupIndex.
                .SharedValuesGroupIndex = 72
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 11
            End With
            .Item(8) = _quietModeCommand


            '-- UC - UCI - UCO
            '---------------------
            Dim _ucUciUcoTypeCommand As New MyCommandItem
            With _ucUciUcoTypeCommand
                .DisplayName = "Input/Output Format"
                ' With no switch of its own, this item's output is the switch of the chosen combo
                ' entry; picking "UCO" (slot 1) gives -uco.
                .Switch = ""
                .Index = 9
                .InputControlType = InputControlTypeEnum.ComboBox
                .ForceTextValueColorToSwitchColor = True
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 12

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
            .Item(9) = _ucUciUcoTypeCommand


            '-- Help
            '---------------------------------------
            Dim _helpCommand As New MyCommandItem
            ' Help takes the last slot, 10, and the last position, 13. It sets no InputControlType
            ' and relies on ExecuteOnDBLClick and IsHelpItem.
            With _helpCommand
                .DisplayName = "Help"
                .Switch = "/?"
                .Index = 10
                .ExecuteOnDBLClick = True
                .IsHelpItem = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .SyntaxPosition = 13
            End With
            .Item(10) = _helpCommand

        End With


    End Function

End Module
