' Module Routing_IPX_NetBIOS_Add_NetBiosName: the same builder stands in RoutingIPX_NetBIOS_Add_NetBiosName.vb, which is built.
#If False Then
''' <summary>
''' Because this module sits inside #If False, the compiler drops it and edits here do nothing at
''' run time. Its layout follows the Delete nbname leaf below field for field, apart from the input
''' control value and the ClaimedName line.
''' </summary>
Module Routing_IPX_NetBIOS_Add_NetBiosName
    Public Function InitializeNetshRoutingIPXNetBIOSAddNetBiosNameData() As MyCommandItemCollection
        Dim localNetshcommandItemColl As MyCommandItemCollection
        With localNetshcommandItemColl
            ReDim .Item(3)
            .Count = 4
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            '################## 0 interface name #############################################
            With .Item(0)
                .Index = 0
                .DisplayName = "Interface Name"
                .SharedValuesGroupIndex = 43
                ' ClaimedName is set on this item and on no other item in these builders.
                .ClaimedName = "Add Address Interface"
                .InputControlType = T01
                .AutoQuote = True
                .IsRequired = True
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7

            End With

            '################## 1 add name nbname #############################################
            With .Item(1)
                .Index = 1
                .DisplayName = "NetBIOS name"
                .InputControlType = T01
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8

            End With


            '##################### 2 NetBIOS Name Type #########################################
            With .Item(2)
                .Index = 2
                .DisplayName = "NetBIOS Name Type"
                .InputControlType = T01
                .AutoQuote = True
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
        Return localNetshcommandItemColl
    End Function
End Module
#End If
Module Routing_IPX_NetBIOS_Add
    '#################################################################################################################
    Public Function InitializeNetshRoutingIPXNetBIOSAddData() As MyCommandItemCollection
        'Subcommand: Add
        Dim tempNetshCommandItems As MyCommandItemCollection
        ' Builds the list under the add verb: one real choice, nbname, plus a help entry. The
        ' local is declared without New and then filled through With. That works only because
        ' MyCommandItemCollection is a value type whose fields start at their defaults. Anything
        ' not set here, such as IsEndOfBranch, stays False or Nothing.
        With tempNetshCommandItems
            'Assign commands that can be run through Add Command 
            ReDim .Item(1)
            ' ReDim .Item(1) gives slots 0 and 1, so Count is 2. Count must stay equal to the
            ' upper bound plus one whenever an entry is added or removed, and each Index must
            ' match its slot.
            .Count = 2
            ' Branch lists set this True and leave IsEndOfBranch False. The leaf lists that hold
            ' actual parameters do the reverse.
            .ExtractDataOfSelectedItemOnly = True
            ' -1 means nothing is selected yet. Valid selections run from 0 to Count - 1, so -1
            ' can never clash with a real entry.
            .CurrentlySelectedItemIndex = -1

            '******************** 0 "nbname" ****************************************************
            .Item(0).DisplayName = "NetBIOS name"
            .Item(0).Switch = "nbname"
            ' NetBIOS verbs sit at syntax position 5 and their objects at 6. So nbname is 6 here,
            ' and the fields of its leaf list continue from 7 up to 10 for help.
            .Item(0).SyntaxPosition = 6
            .Item(0).Index = 0
            'subcommands add nbname
            .Item(0).SubCommandsCollection = InitializeNetshRoutingIPXNetBIOSAddNetBiosNameData()

            '******************* 1 Add help **************************
            .Item(1).DisplayName = "Help"
            ' Branch-level help entries use the bare "?" switch with ExecuteOnDBLClick. Leaf-level
            ' help entries use "/?" and also set IsHelpItem and a help background colour.
            .Item(1).Switch = "?"
            .Item(1).SyntaxPosition = 6
            .Item(1).Index = 1
            .Item(1).ExecuteOnDBLClick = True

        End With
        Return tempNetshCommandItems
    End Function
End Module


Module Routing_IPX_NetBIOS_Delete_NetBiosName
    Public Function InitializeNetshRoutingIPXNetBIOSDeleteNetBiosNameData() As MyCommandItemCollection
        Dim localNetshcommandItemColl As MyCommandItemCollection
        ' Leaf list for delete nbname: interface, NetBIOS name and name type, then help.
        ' IsEndOfBranch is set and no item here gets a SubCommandsCollection, so the tree ends at
        ' this level.
        With localNetshcommandItemColl
            ' Count is assigned before the ReDim here, unlike in the branch builders. The order
            ' does not matter as long as the two end up as 4 and upper bound 3.
            .Count = 4
            ReDim .Item(3)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            '################## 0 interface name #############################################
            With .Item(0)
                .Index = 0
                .DisplayName = "Interface Name"
                ' Every Interface Name field in the NetBIOS and RIP builders carries shared values
                ' group 43. Keep this number equal across all of them when editing any one.
                .SharedValuesGroupIndex = 43
                ' Interface fields pair the NicName browse dialog type with a plain text box. Only
                ' the show interface field further down leaves IsRequired at its default.
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7

            End With

            '################## 1 delete name nbname #############################################
            With .Item(1)
                .Index = 1
                .DisplayName = "NetBIOS name"
                .InputControlType = InputControlTypeEnum.TextBox
                ' The first two fields are marked required and take the group 1 background. The
                ' name type below is optional and takes group 2.
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8

            End With

            '##################### 2 NetBIOS Name Type #########################################
            With .Item(2)
                .Index = 2
                .DisplayName = "NetBIOS Name Type"
                ' The name type is free text with no Switch and no combo list, so whatever is
                ' typed is taken as it stands.
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_

                '8 Unique Name
                '9 Group name
                '10 Global unique name
                '11 Special unique name
                .SyntaxPosition = 9

            End With

            '****************** 3 Help ***************************
            With .Item(3)
                ' Help comes last at position 10, one past the highest parameter. Its IsHelpItem
                ' flag sets it apart from the three data fields.
                .Index = 3
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 10


            End With

        End With
        Return localNetshcommandItemColl
    End Function

End Module
Module Routing_IPX_NetBIOS_Delete
    '#################################################################################################################
    Public Function InitializeNetshRoutingIPXNetBIOSDeleteData() As MyCommandItemCollection
        'Subcommand: Delete
        Dim tempNetshCommandItems As MyCommandItemCollection
        ' Mirrors the add branch: one nbname entry whose leaf list comes from the delete builder,
        ' plus help. A change to the shape of one of these two branches usually needs the same
        ' change in the other.
        With tempNetshCommandItems
            'Assign commands that can be run through Delete Command 
            ReDim .Item(1)
            .Count = 2
            ' Set True like every branch list in these builders, with IsEndOfBranch left False.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            '******************** 0 "nbname" ****************************************************
            .Item(0).DisplayName = "NetBIOS name"
            .Item(0).Switch = "nbname"
            .Item(0).SyntaxPosition = 6
            .Item(0).Index = 0
            'subcommands delete nbname
            .Item(0).SubCommandsCollection = InitializeNetshRoutingIPXNetBIOSDeleteNetBiosNameData()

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


Module Routing_IPX_NetBIOS_Dump
    '###############################################################################
    Public Function InitializeNetshRoutingIPXNetBIOSDumpData() As MyCommandItemCollection
        Dim localMyCommandItems As MyCommandItemCollection
        ' Leaf list for dump: an optional output file entry plus help, two slots in all.
        With localMyCommandItems
            'Assign commands that can be run through Dump Command 
            .Count = 2
            ReDim .Item(1)

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh interface portproxy Dump"

            '****************** 0 Output To File ***************************
            With .Item(0)
                .Index = 0
                .DisplayName = "Output To File"
                ' The switch is the redirect token followed by a space. It is paired with the
                ' FileSave browse type and ConcatenateTextValueToPrevText, and it has no
                ' IsRequired flag.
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
Module Routing_IPX_NetBIOS_Set_Interface
    '*********************************************************************************************
    Public Function InitializeNetshRoutingIPXNetBIOSSetInterfaceData() As MyCommandItemCollection
        'Subcommand: interface
        Dim localMyCommandItems As MyCommandItemCollection
        ' Leaf list for set interface: the required interface, two broadcast settings and help,
        ' giving Count 4 for upper bound 3.
        With localMyCommandItems
            'Assign commands that can be run through Set Interface Command 
            .Count = 4
            ReDim .Item(3)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1


            '******************* 0 set interface name*******************************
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

            '******************* 1 set "bcastaccept"  *******************************************
            With .Item(1)
                .Index = 1
                .DisplayName = "Broadcast Accept"
                ' The switch ends in "=" and ConcatenateTextValueToPrevText is set, the same
                ' pattern as Broadcast Deliver below. AutoQuote is also on.
                .Switch = "BCASTACCEPT="
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .AutoQuote = True
                ' Takes its choices from the shared enabledDisabledCombo_ rather than from an
                ' inline list like the one built for Broadcast Deliver.
                .ComboBoxItems = enabledDisabledCombo_
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8

            End With


            '******************* 2 set "bcastdeliver" *******************************************
            With .Item(2)
                .Index = 2
                .DisplayName = "Broadcast Deliver"
                .Switch = "BCASTDELIVER="
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                ' The inline combo needs Count 4 with ReDim upper bound 3. Each entry pairs a
                ' readable DisplayName with an upper-case Switch value, for example "Static Only"
                ' with STATICONLY. The two must be kept in the same slot when entries are
                ' reordered.
                .ComboBoxItems.Count = 4
                ReDim .ComboBoxItems.Item(3)
                .ComboBoxItems.Item(0).DisplayName = "Enabled"
                .ComboBoxItems.Item(0).Switch = "ENABLED"
                .ComboBoxItems.Item(1).DisplayName = "Disabled"
                .ComboBoxItems.Item(1).Switch = "DISABLED"
                .ComboBoxItems.Item(2).DisplayName = "Static Only"
                .ComboBoxItems.Item(2).Switch = "STATICONLY"
                .ComboBoxItems.Item(3).DisplayName = "Only when up"
                .ComboBoxItems.Item(3).Switch = "ONLYWHENUP"
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                ' Broadcast Deliver uses the group 2 background, while Broadcast Accept above
                ' stays on group 1 even though neither is required.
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
Module Routing_IPX_NetBIOS_Set
    '#################################################################################################################
    Public Function InitializeNetshRoutingIPXNetBIOSSetData() As MyCommandItemCollection
        'Subcommand: Set
        Dim tempNetshCommandItems As MyCommandItemCollection
        ' Branch list under set with a single interface entry plus help. It follows the same
        ' layout as the add and delete branches.
        With tempNetshCommandItems
            'Assign commands that can be run through Set Command 
            ReDim .Item(1)
            .Count = 2
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            '******************** 0 Interface ****************************************************
            .Item(0).DisplayName = "Interface"
            .Item(0).Switch = "interface"
            .Item(0).SyntaxPosition = 6
            .Item(0).Index = 0
            'subcommands set interface
            .Item(0).SubCommandsCollection = InitializeNetshRoutingIPXNetBIOSSetInterfaceData()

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
Module Routing_IPX_NetBIOS_Show_Interface
    '*********************************************************************************************
    Public Function InitializeNetshRoutingIPXNetBIOSShowInterfaceData() As MyCommandItemCollection
        'Subcommand: interface
        Dim localMyCommandItems As MyCommandItemCollection
        ' Leaf list for show interface: one interface field and help, two slots in all.
        With localMyCommandItems
            'Assign commands that can be run through Show Interface Command 
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            '******************* 0 Show interface name *******************************
            With .Item(0)
                .Index = 0
                .DisplayName = "Interface Name"
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                ' Unlike every other Interface Name field in these builders, this one leaves
                ' IsRequired at its default.
                .AutoQuote = True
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
Module Routing_IPX_NetBIOS_Show_NetBIOSName
    '*********************************************************************************************
    Public Function InitializeNetshRoutingIPXNetBIOSShowNetBIOSNameData() As MyCommandItemCollection
        'Subcommand: nbname
        Dim localMyCommandItems As MyCommandItemCollection
        ' Leaf list for show nbname. It has the same two-slot shape as show interface, but here
        ' the interface field is required.
        With localMyCommandItems
            'Assign commands that can be run through Show NetBIOS name Command 
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            '******************* 0 Show interface name *******************************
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
Module Routing_IPX_NetBIOS_Show
    '#################################################################################################################
    Public Function InitializeNetshRoutingIPXNetBIOSShowData() As MyCommandItemCollection
        'Subcommand: Show
        Dim tempNetshCommandItems As MyCommandItemCollection
        ' Branch list under show with two objects, interface and nbname, plus help. ReDim .Item(2)
        ' gives the three slots counted below.
        With tempNetshCommandItems
            'Assign commands that can be run through Show Command 
            ReDim .Item(2)
            .Count = 3
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            '******************** 0 Interface ****************************************************
            .Item(0).DisplayName = "Interface"
            .Item(0).Switch = "interface"
            .Item(0).SyntaxPosition = 6
            .Item(0).Index = 0
            ' Among the object-level entries, only interface here also sets ExecuteOnDBLClick
            ' while still carrying its own parameter list.
            .Item(0).ExecuteOnDBLClick = True
            'subcommands show interface
            .Item(0).SubCommandsCollection = InitializeNetshRoutingIPXNetBIOSShowInterfaceData()

            '******************* 1 "nbname" **************************
            .Item(1).DisplayName = "NetBIOS name"
            .Item(1).Switch = "nbname"
            .Item(1).SyntaxPosition = 6
            .Item(1).Index = 1
            ' nbname gets its own leaf builder even though its field list matches show interface
            ' except for IsRequired. Edits to one are not carried to the other.
            .Item(1).SubCommandsCollection = InitializeNetshRoutingIPXNetBIOSShowNetBIOSNameData()

            '******************* 2 Show help **************************
            .Item(2).DisplayName = "Help"
            .Item(2).Switch = "?"
            .Item(2).SyntaxPosition = 6
            .Item(2).Index = 2
            .Item(2).ExecuteOnDBLClick = True

        End With
        Return tempNetshCommandItems
    End Function
End Module
Module Routing_IPX_NetBIOS
    Public Function InitializeNetshRoutingIPXNetBIOSData() As MyCommandItemCollection
        Dim localMyCommandItems As MyCommandItemCollection
        ' Root of the NetBIOS command tree. Each verb's SubCommandsCollection comes from the Add,
        ' Delete, Dump, Set or Show builder, and those in turn call their leaf builders. One call
        ' therefore builds the whole tree from top to bottom.
        With localMyCommandItems
            'Assign commands that can be run through NetBIOS Command
            ReDim .Item(5)
            .Count = 6
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh Routing IPx"

            
            '*****************************NETBIOS ADD ****************************************************
            .Item(0).DisplayName = "Add"
            .Item(0).Switch = "add"
            ' Verbs sit at syntax position 5, one below the objects at 6 and the leaf fields from
            ' 7.
            .Item(0).SyntaxPosition = 5
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = InitializeNetshRoutingIPXNetBIOSAddData()


            '*****************************NETBIOS DELETE ****************************************************
            .Item(1).DisplayName = "Delete"
            .Item(1).Switch = "delete"
            .Item(1).SyntaxPosition = 5
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = InitializeNetshRoutingIPXNetBIOSDeleteData()

            '******************** 2 Dump *****************************************************************
            .Item(2).DisplayName = "Dump"
            .Item(2).Switch = "dump"
            .Item(2).SyntaxPosition = 5
            .Item(2).Index = 2
            ' Dump runs on double-click with no parameters. Its child list offers an optional output file.
            .Item(2).ExecuteOnDBLClick = True
            ' Dump is the only verb that carries both a parameter list and ExecuteOnDBLClick.
            .Item(2).SubCommandsCollection = InitializeNetshRoutingIPXNetBIOSDumpData()

            '******************** 3 Set *****************************************************************
            .Item(3).DisplayName = "Set"
            .Item(3).Switch = "set"
            .Item(3).SyntaxPosition = 5
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = InitializeNetshRoutingIPXNetBIOSSetData()

            '******************** 4 Show *****************************************************************
            .Item(4).DisplayName = "Show"
            .Item(4).Switch = "show"
            .Item(4).SyntaxPosition = 5
            .Item(4).Index = 4
            .Item(4).SubCommandsCollection = InitializeNetshRoutingIPXNetBIOSShowData()


            '****************** Help ***************************
            .Item(5).DisplayName = "Help"
            .Item(5).Switch = "?"
            .Item(5).SyntaxPosition = 6
            .Item(5).Index = 5
            .Item(5).ExecuteOnDBLClick = True

        End With
        Return localMyCommandItems
    End Function


End Module
