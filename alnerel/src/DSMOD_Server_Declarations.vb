''' <summary>
''' Fills in the eleven option entries of the DSMOD Server command node, reached through slot
''' parentIndeX_ of ADCommandsVirtualListviewTrEE_, then sub-command 2, then sub-command 4. It
''' follows the same order as the quota setup: first the collection header and an eleven-slot array,
''' then one With block for each slot from 0 to 10. The nodes on that path must exist before the
''' call, since each block walks through them again.
''' </summary>
Module DSMOD_Server_Declarations
    Public Function InitializeDSMODServer(ByVal parentIndeX_ As Int32) As MyCommandItemCollection
        ' Count must equal the number of array slots made below; both are 11 here, covering slots
        ' 0 to 10.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SubCommandsCollection
            .Count = 11
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 falls outside slots 0 to 10, so no item index starts out selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DSMOD Server"
            ' Bound 10 yields the eleven slots that Count promises, and it must be allocated
            ' before any .Item(n) block below writes into it.
            .Item = New MyCommandItem(10) {}
        End With

        ' Slot 0 holds the only required value and carries no Switch, unlike slots 1 to 8 and 10.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0)
            .DisplayName = "Server DN(s)"
            .Index = 0
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            ' Syntax positions run from 3 here up to 13 on Help, one per slot in Index order, so a
            ' new option in the middle shifts all later positions.
            .SyntaxPosition = 3
            .IsRequired = True
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1)
            .DisplayName = "Description"
            .Switch = "-desc"
            .Index = 1
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 4
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2)
            .DisplayName = "Global Catalog Server"
            .Switch = "-isgc"
            .Index = 2
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Unlike the format combo further down, which builds its own three entries, this item
            ' takes its list from the shared yesNoCombO_.
            .ComboBoxItems = yesNoCombO_
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 5
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3)
            .DisplayName = "Server"
            .Switch = "-s"
            .Index = 3
            ' The numbers 68 to 72 match those given to Server, Domain, Connect as User, Password
            ' and Quiet Mode in DSMOD_Quota_Declarations, so the two files should change together.
            .SharedValuesGroupIndex = 68 ' arbitrary numbers I chose to avoid conflict with existing values
            .InputControlType = InputControlTypeEnum.TextBox
            ' Each item of this pair lists the other's switch between hyphens: -d- here and -s- on
            ' Domain.
            .ExclusiveList = "-d-"
            ' Connection options use colour group 3 and mode options use group 4 here, where the
            ' quota setup uses groups 4 and 2 for the same options.
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 6
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4)
            .DisplayName = "Domain"
            .Switch = "-d"
            .Index = 4
            .SharedValuesGroupIndex = 69 ' arbitrary numbers I chose to avoid conflict with existing values
            .InputControlType = InputControlTypeEnum.TextBox
            .ExclusiveList = "-s-"
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 7
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5)
            .DisplayName = "Connect as User"
            .Switch = "-u"
            .Index = 5
            .SharedValuesGroupIndex = 70 ' arbitrary numbers I chose to avoid conflict with existing values
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 8
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6)
            .DisplayName = "Password"
            .Switch = "-p"
            .IsPassword = True
            .Index = 6
            .SharedValuesGroupIndex = 71 ' arbitrary numbers I chose to avoid conflict with existing values
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 9
        End With


        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7)
            .DisplayName = "Continuous Mode"
            .Switch = "-c"
            .Index = 7
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = 10
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8)
            .DisplayName = "Quiet Mode"
            .Switch = "-q"
            .Index = 8
            .SharedValuesGroupIndex = 72 ' arbitrary numbers I chose to avoid conflict with existing values
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = 11
        End With
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9)
            .DisplayName = "Input/Output Format"
            ' The Switch is blank because the switch text is held by each combo entry: -uc, -uco
            ' or -uci.
            .Switch = ""
            .Index = 9
            .InputControlType = InputControlTypeEnum.ComboBox
            .ForceTextValueColorToSwitchColor = True
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = 12
            With .ComboBoxItems
                ' Bound 2 gives the three entries that Count states.
                ReDim .Item(2)
                .Count = 3
                .Item(0).DisplayName = "UC" : .Item(0).Switch = "-uc"
                .Item(1).DisplayName = "UCO" : .Item(1).Switch = "-uco"
                .Item(2).DisplayName = "UCI" : .Item(2).Switch = "-uci"
            End With
        End With

        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SubCommandsCollection.Item(10)
            .DisplayName = "Help"
            .Switch = "/?"
            .Index = 10
            ' The final slot is the help entry, the only one marked IsHelpItem and
            ' ExecuteOnDBLClick.
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .SyntaxPosition = 13
        End With
    End Function

End Module
