''' <summary>
''' Fills in the eleven option entries of the DSMOD Quota command node, reached through slot
''' parentIndeX_ of ADCommandsVirtualListviewTrEE_, then sub-command 2, then sub-command 6. The
''' collection header is set and its item array allocated first. Then each slot from 0 to 10 gets
''' its own With block with a label, switch, input control, background colour group and syntax
''' position. The nodes on that path must already exist when this runs, since every block walks
''' through them again.
''' </summary>
Module DSMOD_Quota_Declarations
    Public Function InitializeDSMODQuota(ByVal parentIndeX_ As Int32) As MyCommandItemCollection
        ' Count and the array created below must stay in step, so adding an option means raising
        ' Count and the array bound and adding a block with the next Index and SyntaxPosition.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection
            .Count = 11
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 matches none of the slots 0 to 10, so the freshly built branch starts with no
            ' item index selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DSMOD Quota"
            ' An upper bound of 10 gives eleven slots, matching Count = 11; this allocation has to
            ' come before the item blocks below, which index into the array.
            .Item = New MyCommandItem(10) {}
        End With

        ' Item 0 is the only entry marked IsRequired and sets no Switch, while items 1 to 8 and 10
        ' each name one.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0)
            .DisplayName = "Quota DN(s)"
            .Index = 0
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            ' SyntaxPosition climbs by one per item, from 3 here to 13 on Help, in the same order
            ' as Index, so inserting an entry means renumbering every entry after it.
            .SyntaxPosition = 3
            .IsRequired = True
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1)
            .DisplayName = "Quota Limit"
            .Switch = "-qlimit"
            .Index = 1
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 4
        End With


        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2)
            .DisplayName = "Description"
            .Switch = "-desc"
            .Index = 2
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 5
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3)
            .DisplayName = "Server"
            .Switch = "-s"
            .Index = 3
            ' Group numbers 68 to 72 go to the same five options (Server, Domain, Connect as User,
            ' Password, Quiet Mode) in DSMOD_Server_Declarations, so a change here should be
            ' mirrored there.
            .SharedValuesGroupIndex = 68 ' arbitrary numbers I chose to avoid conflict with existing values
            .InputControlType = InputControlTypeEnum.TextBox
            ' Server and Domain name each other's switch inside hyphens, -d- here and -s- on the
            ' Domain item, so they form a pair.
            .ExclusiveList = "-d-"
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 6
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4)
            .DisplayName = "Domain"
            .Switch = "-d"
            .Index = 4
            .SharedValuesGroupIndex = 69 ' arbitrary numbers I chose to avoid conflict with existing values
            .InputControlType = InputControlTypeEnum.TextBox
            .ExclusiveList = "-s-"
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 7
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5)
            .DisplayName = "Connect as User"
            .Switch = "-u"
            .Index = 5
            .SharedValuesGroupIndex = 70 ' arbitrary numbers I chose to avoid conflict with existing values
            ' Across both files this is the only item that sets BrowseDialogType, here to
            ' BrowseDialogTypeStruct.Users.
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 8
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(6)
            .DisplayName = "Password"
            .Switch = "-p"
            .Index = 6
            .SharedValuesGroupIndex = 71 ' arbitrary numbers I chose to avoid conflict with existing values
            .InputControlType = InputControlTypeEnum.TextBox
            .IsPassword = True
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 9
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(7)
            .DisplayName = "Continuous Mode"
            .Switch = "-c"
            .Index = 7
            ' Continuous Mode takes no SharedValuesGroupIndex, while Quiet Mode below takes 72.
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 10
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(8)
            .DisplayName = "Quiet Mode"
            .Switch = "-q"
            .Index = 8
            .SharedValuesGroupIndex = 72 ' arbitrary numbers I chose to avoid conflict with existing values
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 11
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9)
            .DisplayName = "Input/Output Format"
            ' The item's own Switch is left blank, and the three switch strings sit on the combo
            ' entries instead.
            .Switch = ""
            .Index = 9
            .InputControlType = InputControlTypeEnum.ComboBox
            .ForceTextValueColorToSwitchColor = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 12
            With .ComboBoxItems
                ' ReDim with bound 2 makes three entries, the figure that Count repeats.
                ReDim .Item(2)
                .Count = 3
                .Item(0).DisplayName = "UC" : .Item(0).Switch = "-uc"
                .Item(1).DisplayName = "UCO" : .Item(1).Switch = "-uco"
                .Item(2).DisplayName = "UCI" : .Item(2).Switch = "-uci"
            End With
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10)
            .DisplayName = "Help"
            .Switch = "/?"
            .Index = 10
            ' Help fills the last slot and is the one item flagged IsHelpItem and
            ' ExecuteOnDBLClick, with the help background colour.
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .SyntaxPosition = 13
        End With
    End Function

End Module
