''' <summary>
''' Builds the netsh routing ipx filter commands as nested MyCommandItemCollection values. The Add,
''' Delete and Set branch builders each hold one filter entry plus help, and they fetch that entry's
''' parameter list from the matching filter leaf builder. Dump builds its leaf list directly. Branch
''' lists set ExtractDataOfSelectedItemOnly and leave IsEndOfBranch False, while leaf lists reverse
''' both flags. In every list Count equals the ReDim upper bound plus one, and each Index equals its
''' slot. Each function starts from a default-valued local and returns a newly filled one, so
''' nothing is stored between calls.
''' </summary>
Module Routing_IPX_RIP_Add
    '#################################################################################################################
    Public Function InitializeNetshRoutingIPXRIPAddData() As MyCommandItemCollection
        'Subcommand: Add
        Dim tempNetshCommandItems As MyCommandItemCollection
        With tempNetshCommandItems
            'Assign commands that can be run through Add Command 
            ReDim .Item(1)
            ' ReDim .Item(1) gives slots 0 and 1, which matches Count 2.
            .Count = 2
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1


            '******************** 0 ADD Filter *********************************************
            .Item(0).DisplayName = "Filter"
            .Item(0).Switch = "filter"
            ' filter sits at position 6. Its leaf fields then take 7 to 10, and help takes 11.
            .Item(0).SyntaxPosition = 6
            .Item(0).Index = 0
            'subcommands addfilter
            .Item(0).SubCommandsCollection = InitializeNetshRoutingIPXRIPAddFilterData()

            '******************* 1 Add help **************************
            .Item(1).DisplayName = "Help"
            .Item(1).Switch = "?"
            .Item(1).SyntaxPosition = 6
            .Item(1).Index = 1
            .Item(1).ExecuteOnDBLClick = True


        End With
        Return tempNetshCommandItems
    End Function
End Module
Module Routing_IPX_RIP_Add_Filter
    '*********************************************************************************************
    Public Function InitializeNetshRoutingIPXRIPAddFilterData() As MyCommandItemCollection
        'Subcommand: filter
        Dim localMyCommandItems As MyCommandItemCollection
        ' Leaf list for add filter: interface, mode, network and mask, all required, then help,
        ' for five slots with upper bound 4.
        With localMyCommandItems
            'Assign commands that can be run through Add Filter Command 
            .Count = 5
            ReDim .Item(4)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing ipx Add filter"

            '******************* 0 IPX Add filter interface *******************************
            With .Item(0)
                .Index = 0
                .DisplayName = "Interface Name"
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With


            '******************* 1 Mode ***********************************************
            With .Item(1)
                .Index = 1
                .DisplayName = "Mode"

                ' Mode uses an inline two-entry combo, Count 2 with ReDim 1, choosing INPUT or
                ' OUTPUT. Unlike the set interface switches, this item has no Switch of its own
                ' and does not set ConcatenateTextValueToPrevText.
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .AutoQuote = True
                .IsRequired = True
                .ComboBoxItems.Count = 2
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Item(0).DisplayName = "Input"
                .ComboBoxItems.Item(0).Switch = "INPUT"
                .ComboBoxItems.Item(1).DisplayName = "Output"
                .ComboBoxItems.Item(1).Switch = "OUTPUT"
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With


            '******************* 2 Network *******************************************
            With .Item(2)
                .Index = 2
                .DisplayName = "Network"

                ' Network and Mask are free text with no Switch. They use the group 2 background
                ' at positions 9 and 10.
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True

                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 9
            End With

            '******************* 3 Mask *******************************************
            With .Item(3)
                .Index = 3
                .DisplayName = "Mask"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True

                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 10
            End With

            '****************** 4 Help ***************************
            With .Item(4)
                .Index = 4
                .DisplayName = "Help"
                ' Help takes position 11, one past Mask, and IsHelpItem sets it apart from the
                ' four required fields.
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 11
            End With

        End With
        Return localMyCommandItems
    End Function
End Module
Module Routing_IPX_RIP_Delete
    '#################################################################################################################
    Public Function InitializeNetshRoutingIPXRIPDeleteData() As MyCommandItemCollection
        'Subcommand: Delete
        Dim tempNetshCommandItems As MyCommandItemCollection
        ' Mirrors the add branch with a single filter entry whose leaf list comes from the delete
        ' filter builder.
        With tempNetshCommandItems
            'Assign commands that can be run through Delete Command 
            ReDim .Item(1)
            .Count = 2
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1


            '******************** 0 Delete Filter *********************************************
            .Item(0).DisplayName = "Filter"
            .Item(0).Switch = "filter"
            .Item(0).SyntaxPosition = 6
            .Item(0).Index = 0
            'subcommands deletefilter
            .Item(0).SubCommandsCollection = InitializeNetshRoutingIPXRIPDeleteFilterData()

            '******************* 1 Delete help **************************
            .Item(1).DisplayName = "Help"
            .Item(1).Switch = "?"
            .Item(1).SyntaxPosition = 6
            .Item(1).Index = 1
            .Item(1).ExecuteOnDBLClick = True


        End With
        Return tempNetshCommandItems
    End Function
End Module
Module Routing_IPX_RIP_Delete_Filter
    '*********************************************************************************************
    Public Function InitializeNetshRoutingIPXRIPDeleteFilterData() As MyCommandItemCollection
        'Subcommand: filter
        Dim localMyCommandItems As MyCommandItemCollection
        ' Matches the add filter leaf item for item, with the same positions, combo and required
        ' flags. Only ParentName differs, so the two lists need to be edited together.
        With localMyCommandItems
            'Assign commands that can be run through Delete Filter Command 
            .Count = 5
            ReDim .Item(4)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing ipx Delete filter"

            '******************* 0 IPX Delete filter interface *******************************
            With .Item(0)
                .Index = 0
                .DisplayName = "Interface Name"
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With


            '******************* 1 Mode ***********************************************
            With .Item(1)
                .Index = 1
                .DisplayName = "Mode"

                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .AutoQuote = True
                .IsRequired = True
                ' Same INPUT and OUTPUT combo as in add filter, built inline again rather than
                ' shared.
                .ComboBoxItems.Count = 2
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Item(0).DisplayName = "Input"
                .ComboBoxItems.Item(0).Switch = "INPUT"
                .ComboBoxItems.Item(1).DisplayName = "Output"
                .ComboBoxItems.Item(1).Switch = "OUTPUT"
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With


            '******************* 2 Network *******************************************
            With .Item(2)
                .Index = 2
                .DisplayName = "Network"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True

                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 9
            End With

            '******************* 3 Mask *******************************************
            With .Item(3)
                .Index = 3
                .DisplayName = "Mask"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True

                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 10
            End With

            '****************** 4 Help ***************************
            With .Item(4)
                .Index = 4
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 11
            End With

        End With
        Return localMyCommandItems
    End Function
End Module


Module Routing_IPX_RIP_Dump
    '###############################################################################
    Public Function InitializeNetshRoutingIPXRIPDumpData() As MyCommandItemCollection
        Dim localMyCommandItems As MyCommandItemCollection
        ' Leaf list for dump: an output file entry plus help, two slots in all, with no ParentName
        ' set.
        With localMyCommandItems
            'Assign commands that can be run through Dump Command 
            .Count = 2
            ReDim .Item(1)

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            '****************** 0 Output To File ***************************
            With .Item(0)
                .Index = 0
                .DisplayName = "OutputToFile"
                ' A redirect token plus a space, paired with the FileSave browse type and
                ' ConcatenateTextValueToPrevText. IsRequired is not set.
                .Switch = "> "
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With

            '****************** 1 Help ***************************
            With .Item(1)
                .Index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 8
            End With

        End With
        Return localMyCommandItems
    End Function
End Module
Module Routing_IPX_RIP_Set
    '#################################################################################################################
    Public Function InitializeNetshRoutingIPXRIPSetData() As MyCommandItemCollection
        'Subcommand: Set
        Dim tempNetshCommandItems As MyCommandItemCollection
        ' Branch list under set with one filter entry plus help, the same layout as the add and
        ' delete branches.
        With tempNetshCommandItems
            'Assign commands that can be run through Set Command 
            ReDim .Item(1)
            .Count = 2
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1


            '******************** 0 Set Filter *********************************************
            .Item(0).DisplayName = "Filter"
            .Item(0).Switch = "filter"
            .Item(0).SyntaxPosition = 6
            .Item(0).Index = 0
            'subcommands setfilter
            .Item(0).SubCommandsCollection = InitializeNetshRoutingIPXRIPSetFilterData()

            '******************* 1 Set help **************************
            .Item(1).DisplayName = "Help"
            .Item(1).Switch = "?"
            .Item(1).SyntaxPosition = 6
            .Item(1).Index = 1
            .Item(1).ExecuteOnDBLClick = True


        End With
        Return tempNetshCommandItems
    End Function
End Module
Module Routing_IPX_RIP_Set_Filter
    '*********************************************************************************************
    Public Function InitializeNetshRoutingIPXRIPSetFilterData() As MyCommandItemCollection
        'Subcommand: filter
        Dim localMyCommandItems As MyCommandItemCollection
        ' Leaf list for set filter: interface, mode and action, then help, giving Count 4 with
        ' upper bound 3. It has no Network or Mask fields, so Action takes position 9 and help
        ' takes 10.
        With localMyCommandItems
            'Assign commands that can be run through Set Filter Command 
            .Count = 4
            ReDim .Item(3)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1


            '******************* 0 IPX Set filter interface *******************************
            With .Item(0)
                .Index = 0
                .DisplayName = "Interface Name"
                .SharedValuesGroupIndex = 43
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7


            End With

            '******************* 1 mode  *******************************************
            With .Item(1)
                .Index = 1
                .DisplayName = "Mode"
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .AutoQuote = True
                .IsRequired = True
                .ComboBoxItems.Count = 2
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Item(0).DisplayName = "Input"
                .ComboBoxItems.Item(0).Switch = "INPUT"
                .ComboBoxItems.Item(1).DisplayName = "Output"
                .ComboBoxItems.Item(1).Switch = "OUTPUT"
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8

            End With


            '******************* 2 Action *******************************************
            With .Item(2)
                .Index = 2
                .DisplayName = "Action"

                ' Action uses an inline two-entry combo, DENY or PERMIT. Like Mode, it has no
                ' Switch and is marked required.
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .ComboBoxItems.Count = 2
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Item(0).DisplayName = "Deny"
                .ComboBoxItems.Item(0).Switch = "DENY"
                .ComboBoxItems.Item(1).DisplayName = "Permit"
                .ComboBoxItems.Item(1).Switch = "PERMIT"
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 9

            End With

            '****************** 3 Help ***************************
            With .Item(3)
                .Index = 3
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 10
            End With

        End With
        Return localMyCommandItems
    End Function
End Module
