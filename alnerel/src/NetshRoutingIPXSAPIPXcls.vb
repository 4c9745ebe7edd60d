Option Strict On
Option Explicit On


Imports System.Drawing


Module Routing_IPX_SAP_Add_Filter
    ''' <summary>
    ''' Builds the leaf field list for adding a SAP filter: interface, mode, service type, service
    ''' name, then help. Syntax positions run 7 to 11 in array order, so a new field needs the later
    ''' positions shifted.
    ''' </summary>
    Function InitializeNetshRoutingIPXSAPAddFilterData() As MyCommandItemCollection
        Dim _AllSubcommandsT As New MyCommandItemCollection

        With _AllSubcommandsT

            ' Count 5 sizes Item(0) to Item(4). The ReDim below reads Count, so this line must
            ' come first.
            .Count = 5

            ReDim .Item(.Count - 1)

            ' False here, against True on the menus, because every field in this list contributes
            ' its value rather than just one selected entry.
            .ExtractDataOfSelectedItemOnly = False

            ' Marks this list as a leaf. No item in it carries a SubCommandsCollection.
            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            'Adding a new Item

            With .Item(0)

                .Index = 0 'always begin count from 0, index increments from previous

                .DisplayName = "Interface Name"
                ' The same group value 43 is used on every Interface Name field in both files, so
                ' keep them identical.
                .SharedValuesGroupIndex = 43
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True

                'These are to be set in order to tell which items have the same background color
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                '------------------------------------------------

                .SyntaxPosition = 7

            End With

            'Adding a new Item

            With .Item(1)

                .Index = 1 'always begin count from 0, index increments from previous

                .DisplayName = "Mode"
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                ' Mode is required for add, as it is for delete and set, but not for show.
                .IsRequired = True

                ' ComboBoxItems.Count must be set before the ReDim that reads it. Count 2 gives
                ' entries 0 and 1.
                .ComboBoxItems.Count = 2
                ReDim .ComboBoxItems.Item(.ComboBoxItems.Count - 1)

                'This array holds the list items to be added to the combo box
                'renaming the listitem
                'then you add the value of the listitem to the switch. The display name is just what is displayed
                .ComboBoxItems.Item(0).DisplayName = "Input"
                .ComboBoxItems.Item(0).Switch = "INPUT"
                'renaming the listitem
                'then you add the value of the listitem to the switch. The display name is just what is displayed 
                .ComboBoxItems.Item(1).DisplayName = "Output"
                .ComboBoxItems.Item(1).Switch = "OUTPUT"

                'These are to be set in order to tell which items have the same background color
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                '------------------------------------------------

                .SyntaxPosition = 8

            End With

            'Adding a new Item

            With .Item(2)

                .Index = 2 'always begin count from 0, index increments from previous

                ' Service type and service name use the group 2 colour, which sets them apart from
                ' the group 1 interface and mode fields.
                .DisplayName = "Service Type"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True

                'These are to be set in order to tell which items have the same background color
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                '------------------------------------------------

                .SyntaxPosition = 9


            End With

            'Adding a new Item

            With .Item(3)

                .Index = 3 'always begin count from 0, index increments from previous

                ' Service name follows service type at position 10, and help moves to 11 after it.
                .DisplayName = "Service Name"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True

                'These are to be set in order to tell which items have the same background color
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                '------------------------------------------------

                .SyntaxPosition = 10


            End With

            'Adding a new Item

            With .Item(4)

                .Index = 4 'always begin count from 0, index increments from previous

                .DisplayName = "Help"
                .Switch = "/?"
                ' Help in a leaf list uses the switch "/?", while help in a menu uses "?". It sits
                ' one past the last field: 10 + 1 = 11.
                .ExecuteOnDBLClick = True


                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True

                .SyntaxPosition = 11

            End With
        End With
        Return _AllSubcommandsT
    End Function
End Module

Module Routing_IPX_SAP_Add
    ''' <summary>
    ''' Menu under SAP add. Filter is its only sub-menu, and Help shares syntax position 6 with it.
    ''' </summary>
    Function InitializeNetshRoutingIPXSAPAddData() As MyCommandItemCollection
        Dim _AllCommandsT As New MyCommandItemCollection

With _AllCommandsT

    ' Bound 1 must stay Count - 1 for Count 2.
    ReDim .Item(1) '0 based array so .Count - 1

    .Count = 2

    .ExtractDataOfSelectedItemOnly = True 'extract value of only selected listitem

    .CurrentlySelectedItemIndex = -1

    'Adding a new Item
    .Item(0).DisplayName = "Filter"
    .Item(0).Switch = "filter"
    .Item(0).SyntaxPosition = 6
    .Item(0).Index = 0 'always begin count from 0, index increments from previous
    'add subs
    .Item(0).SubCommandsCollection = Routing_IPX_SAP_Add_Filter.InitializeNetshRoutingIPXSAPAddFilterData

    'Adding a new Item
    .Item(1).DisplayName = "Help"
    .Item(1).Switch = "?"
    .Item(1).SyntaxPosition = 6
    .Item(1).Index = 1 'always begin count from 0, index increments from previous

    .Item(1).ExecuteOnDBLClick = True


End With
        Return _AllCommandsT
    End Function
    End Module

Module Routing_IPX_SAP_Delete_Filter
    ''' <summary>
    ''' Builds the delete filter field list. It matches the add filter list field for field: the
    ''' same names, required flags, colours and positions 7 to 11.
    ''' </summary>
    Function InitializeNetshRoutingIPXSAPDeleteFilterData() As MyCommandItemCollection
        Dim _AllSubcommandsT As New MyCommandItemCollection

        With _AllSubcommandsT

            ' Count 5 gives Item(0) to Item(4), and the ReDim below depends on it.
            .Count = 5

            ReDim .Item(.Count - 1)

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            'Adding a new Item

            With .Item(0)

                .Index = 0 'always begin count from 0, index increments from previous

                .DisplayName = "Interface Name"
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .AutoQuote = True
                .IsRequired = True

                'These are to be set in order to tell which items have the same background color
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                '------------------------------------------------

                .SyntaxPosition = 7

            End With

            'Adding a new Item

            With .Item(1)

                .Index = 1 'always begin count from 0, index increments from previous

                .DisplayName = "Mode"
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                ' Mode is required when deleting, as when adding.
                .IsRequired = True


                ' The combo count is set first because the ReDim on the next line reads it.
                .ComboBoxItems.Count = 2
                ReDim .ComboBoxItems.Item(.ComboBoxItems.Count - 1)

                'This array holds the list items to be added to the combo box
                'renaming the listitem
                'then you add the value of the listitem to the switch. The display name is just what is displayed
                .ComboBoxItems.Item(0).DisplayName = "Input"
                .ComboBoxItems.Item(0).Switch = "INPUT"
                'renaming the listitem
                'then you add the value of the listitem to the switch. The display name is just what is displayed 
                .ComboBoxItems.Item(1).DisplayName = "Output"
                .ComboBoxItems.Item(1).Switch = "OUTPUT"


                'These are to be set in order to tell which items have the same background color
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                '------------------------------------------------

                .SyntaxPosition = 8

            End With

            'Adding a new Item

            With .Item(2)

                .Index = 2 'always begin count from 0, index increments from previous

                ' Service type and service name together use the group 2 colour, as in the add
                ' list.
                .DisplayName = "Service Type"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True

                'These are to be set in order to tell which items have the same background color
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                '------------------------------------------------

                .SyntaxPosition = 9


            End With

            'Adding a new Item

            With .Item(3)

                .Index = 3 'always begin count from 0, index increments from previous

                .DisplayName = "Service Name"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True

                'These are to be set in order to tell which items have the same background color
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                '------------------------------------------------

                .SyntaxPosition = 10


            End With

            'Adding a new Item

            With .Item(4)

                .Index = 4 'always begin count from 0, index increments from previous

                .DisplayName = "Help"
                ' Leaf help uses "/?" at position 11, one past service name at 10.
                .Switch = "/?"
                .ExecuteOnDBLClick = True


                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True

                .SyntaxPosition = 11

            End With
        End With
        Return _AllSubcommandsT
    End Function
End Module

Module Routing_IPX_SAP_Delete
    ''' <summary>
    ''' Menu under SAP delete. It has the same two-item shape as the add menu, with Filter and Help
    ''' both at position 6.
    ''' </summary>
    Function InitializeNetshRoutingIPXSAPDeleteData() As MyCommandItemCollection
        Dim _AllCommandsT As New MyCommandItemCollection

With _AllCommandsT

    ' Bound 1 must stay Count - 1 for Count 2.
    ReDim .Item(1) '0 based array so .Count - 1

    .Count = 2

    .ExtractDataOfSelectedItemOnly = True 'extract value of only selected listitem

    .CurrentlySelectedItemIndex = -1

    'Adding a new Item
    .Item(0).DisplayName = "Filter"
    .Item(0).Switch = "filter"
    .Item(0).SyntaxPosition = 6
    .Item(0).Index = 0 'always begin count from 0, index increments from previous
    'add subs
    .Item(0).SubCommandsCollection = Routing_IPX_SAP_Delete_Filter.InitializeNetshRoutingIPXSAPDeleteFilterData

    'Adding a new Item
    .Item(1).DisplayName = "Help"
    .Item(1).Switch = "?"
    .Item(1).SyntaxPosition = 6
    .Item(1).Index = 1 'always begin count from 0, index increments from previous

    .Item(1).ExecuteOnDBLClick = True


End With
        Return _AllCommandsT
    End Function
    End Module

Module Routing_IPX_SAP_Dump
    ''' <summary>
    ''' Builds the leaf list for SAP dump: an output file, then help at positions 7 and 8.
    ''' </summary>
    Function InitializeNetshRoutingIPXSAPDumpData() As MyCommandItemCollection
        Dim _AllSubcommandsT As New MyCommandItemCollection

        With _AllSubcommandsT

            ' Count 2 gives Item(0) and Item(1).
            .Count = 2

            ReDim .Item(.Count - 1)

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            'Adding a new Item

            With .Item(0)

                .Index = 0 'always begin count from 0, index increments from previous

                .DisplayName = "Output To File"
                ' The switch is the shell's > output redirect followed by a space. The path comes
                ' from a file-save dialog.
                .Switch = "> "
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                ' No IsRequired is set, so the output file may be left empty.
                .AutoQuote = True

                .ConcatenateTextValueToPrevText = True

                'These are to be set in order to tell which items have the same background color
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                '------------------------------------------------

                .SyntaxPosition = 7

            End With

            'Adding a new Item

            With .Item(1)

                .Index = 1 'always begin count from 0, index increments from previous

                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True


                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True

                .SyntaxPosition = 8

            End With
        End With
        Return _AllSubcommandsT
    End Function
End Module

Module Routing_IPX_SAP_Set_Filter
    ''' <summary>
    ''' Builds the leaf field list for setting a SAP filter: interface, mode, action, then help at
    ''' positions 7 to 10. Items are set through .Item(n) rather than With blocks.
    ''' </summary>
    Function InitializeNetshRoutingIPXSAPSetFilterData() As MyCommandItemCollection
        Dim _AllSubcommandsT As New MyCommandItemCollection

        With _AllSubcommandsT

            ' Count 4 gives Item(0) to Item(3), and the ReDim below reads it.
            .Count = 4

            ReDim .Item(.Count - 1)

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1


            .Item(0).Index = 0 'always begin count from 0, index increments from previous

            .Item(0).DisplayName = "Interface Name"
            ' The same group value 43 appears on every Interface Name field, so keep it in step.
            .Item(0).SharedValuesGroupIndex = 43
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).BrowseDialogType = BrowseDialogTypeStruct.NicName
            .Item(0).AutoQuote = True
            .Item(0).IsRequired = True

            'These are to be set in order to tell which items have the same background color
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            '------------------------------------------------

            .Item(0).SyntaxPosition = 7


            'Adding a new Item


            .Item(1).Index = 1 'always begin count from 0, index increments from previous

            .Item(1).DisplayName = "Mode"
            .Item(1).InputControlType = InputControlTypeEnum.ComboBox
            .Item(1).AutoQuote = True
            .Item(1).IsRequired = True

            .Item(1).ComboBoxItems.Count = 2
            ' This ReDim reads Item(1).ComboBoxItems.Count, so the count line above must stay
            ' first.
            ReDim .Item(1).ComboBoxItems.Item(.Item(1).ComboBoxItems.Count - 1)

            'This array holds the list items to be added to the combo box
            'renaming the listitem
            'then you add the value of the listitem to the switch. The display name is just what is displayed
            .Item(1).ComboBoxItems.Item(0).DisplayName = "Input"
            .Item(1).ComboBoxItems.Item(0).Switch = "INPUT"
            'renaming the listitem
            'then you add the value of the listitem to the switch. The display name is just what is displayed 
            .Item(1).ComboBoxItems.Item(1).DisplayName = "Output"
            .Item(1).ComboBoxItems.Item(1).Switch = "OUTPUT"

            'These are to be set in order to tell which items have the same background color
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            '------------------------------------------------

            .Item(1).SyntaxPosition = 8


            'Adding a new Item


            .Item(2).Index = 2 'always begin count from 0, index increments from previous

            .Item(2).DisplayName = "Action"
            ' Action is a two-choice combo in the group 2 colour, which sets it apart from
            ' interface and mode.
            .Item(2).InputControlType = InputControlTypeEnum.ComboBox

            .Item(2).ComboBoxItems.Count = 2
            ' Count 2 sizes the Deny and Permit entries as 0 and 1.
            ReDim .Item(2).ComboBoxItems.Item(.Item(2).ComboBoxItems.Count - 1)

            'This array holds the list items to be added to the combo box
            'renaming the listitem
            'then you add the value of the listitem to the switch. The display name is just what is displayed
            .Item(2).ComboBoxItems.Item(0).DisplayName = "Deny"
            .Item(2).ComboBoxItems.Item(0).Switch = "DENY"
            'renaming the listitem
            'then you add the value of the listitem to the switch. The display name is just what is displayed 
            .Item(2).ComboBoxItems.Item(1).DisplayName = "Permit"
            .Item(2).ComboBoxItems.Item(1).Switch = "PERMIT"

            .Item(2).AutoQuote = True
            ' Action is required, like interface and mode in this list.
            .Item(2).IsRequired = True

            'These are to be set in order to tell which items have the same background color
            .Item(2).PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            '------------------------------------------------

            .Item(2).SyntaxPosition = 9

            'Adding a new Item

            .Item(3).Index = 3 'always begin count from 0, index increments from previous

            .Item(3).DisplayName = "Help"
            .Item(3).Switch = "/?"
            .Item(3).ExecuteOnDBLClick = True


            .Item(3).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(3).IsHelpItem = True

            ' 8 + 2 gives 10, one past Action at 9.
            .Item(3).SyntaxPosition = 8 + 2

        End With
        Return _AllSubcommandsT
    End Function
End Module


Module Routing_IPX_SAP_Set
    ''' <summary>
    ''' Menu under SAP set. Filter and Help both take syntax position 6.
    ''' </summary>
    Function InitializeNetshRoutingIPXSAPSetData() As MyCommandItemCollection
        Dim _AllCommandsT As New MyCommandItemCollection

With _AllCommandsT

    ' Bound 1 must stay Count - 1 for Count 2.
    ReDim .Item(1) '0 based array so .Count - 1

    .Count = 2

    .ExtractDataOfSelectedItemOnly = True 'extract value of only selected listitem

    .CurrentlySelectedItemIndex = -1

    'Adding a new Item
    .Item(0).DisplayName = "Filter"
    .Item(0).Switch = "filter"
    .Item(0).SyntaxPosition = 6
    .Item(0).Index = 0 'always begin count from 0, index increments from previous
    'add subs
    .Item(0).SubCommandsCollection = Routing_IPX_SAP_Set_Filter.InitializeNetshRoutingIPXSAPSetFilterData

    'Adding a new Item
    .Item(1).DisplayName = "Help"
    .Item(1).Switch = "?"
    .Item(1).SyntaxPosition = 6
    .Item(1).Index = 1 'always begin count from 0, index increments from previous

    .Item(1).ExecuteOnDBLClick = True


End With
        Return _AllCommandsT
    End Function
End Module

Module Routing_IPX_SAP_Show_Filter
    ''' <summary>
    ''' Builds the leaf list for the SAP show filter command. As in the RIP show list, Mode has no
    ''' IsRequired, so only the interface is required.
    ''' </summary>
    Function InitializeNetshRoutingIPXSAPShowFilterData() As MyCommandItemCollection
        Dim _AllSubcommandsT As New MyCommandItemCollection

        With _AllSubcommandsT

            ' Count 3 gives Item(0) to Item(2).
            .Count = 3

            ReDim .Item(.Count - 1)

            .ExtractDataOfSelectedItemOnly = False

            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1


            'Adding a new Item

            With .Item(0)

                .Index = 0 'always begin count from 0, index increments from previous

                .DisplayName = "Interface Name"
                ' The same group value 43 appears on every Interface Name field, so keep it in
                ' step.
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .IsRequired = True

                'These are to be set in order to tell which items have the same background color
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                '------------------------------------------------

                .SyntaxPosition = 7

            End With

            'Adding a new Item

            With .Item(1)

                .Index = 1 'always begin count from 0, index increments from previous

                .DisplayName = "Mode"
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True

                .ComboBoxItems.Count = 2
                ReDim .ComboBoxItems.Item(.ComboBoxItems.Count - 1)

                'This array holds the list items to be added to the combo box
                'renaming the listitem
                'then you add the value of the listitem to the switch. The display name is just what is displayed
                .ComboBoxItems.Item(0).DisplayName = "Input"
                .ComboBoxItems.Item(0).Switch = "INPUT"
                'renaming the listitem
                'then you add the value of the listitem to the switch. The display name is just what is displayed 
                .ComboBoxItems.Item(1).DisplayName = "Output"
                .ComboBoxItems.Item(1).Switch = "OUTPUT"

                'These are to be set in order to tell which items have the same background color
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                '------------------------------------------------

                .SyntaxPosition = 8

            End With

            'Adding a new Item

            With .Item(2)

                .Index = 2 'always begin count from 0, index increments from previous

                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True


                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True

                ' Help sits at 9, one past Mode at 8.
                .SyntaxPosition = 9

            End With
        End With
        Return _AllSubcommandsT
    End Function
    End Module

Module Routing_IPX_SAP_Show
    ''' <summary>
    ''' Menu under SAP show. Filter opens the list above, and Help shares position 6.
    ''' </summary>
    Function InitializeNetshRoutingIPXSAPShowData() As MyCommandItemCollection
        Dim _AllCommandsT As New MyCommandItemCollection

With _AllCommandsT

    ' Bound 1 must stay Count - 1 for Count 2.
    ReDim .Item(1) '0 based array so .Count - 1

    .Count = 2

    .ExtractDataOfSelectedItemOnly = True 'extract value of only selected listitem

    .CurrentlySelectedItemIndex = -1

    'Adding a new Item
    .Item(0).DisplayName = "Filter"
    .Item(0).Switch = "filter"
    .Item(0).SyntaxPosition = 6
    .Item(0).Index = 0 'always begin count from 0, index increments from previous
    'add subs
    .Item(0).SubCommandsCollection = Routing_IPX_SAP_Show_Filter.InitializeNetshRoutingIPXSAPShowFilterData

    'Adding a new Item
    .Item(1).DisplayName = "Help"
    .Item(1).Switch = "?"
    .Item(1).SyntaxPosition = 6
    .Item(1).Index = 1 'always begin count from 0, index increments from previous

    .Item(1).ExecuteOnDBLClick = True


End With
        Return _AllCommandsT
    End Function
    End Module

Module Routing_IPX_SAP
    ''' <summary>
    ''' Top SAP menu, with the same shape as the RIP one: verbs at syntax position 5 and Help at 6.
    ''' </summary>
    Function InitializeNetshRoutingIPXSAPData() As MyCommandItemCollection
        Dim _AllCommandsT As New MyCommandItemCollection

        With _AllCommandsT

            ' Bound 5 pairs with Count 6 below, and both change together.
            ReDim .Item(5) '0 based array so .Count - 1

            .Count = 6

            .ExtractDataOfSelectedItemOnly = True 'extract value of only selected listitem

            .CurrentlySelectedItemIndex = -1

            ' The same ParentName string is used by the RIP top menu.
            .ParentName = "Netsh Routing IPx"

            'Adding a new Item
            .Item(0).DisplayName = "Add"
            .Item(0).Switch = "add"
            .Item(0).SyntaxPosition = 5
            .Item(0).Index = 0 'always begin count from 0, index increments from previous
            'add subs
            .Item(0).SubCommandsCollection = Routing_IPX_SAP_Add.InitializeNetshRoutingIPXSAPAddData

            'Adding a new Item
            .Item(1).DisplayName = "Delete"
            .Item(1).Switch = "delete"
            .Item(1).SyntaxPosition = 5
            .Item(1).Index = 1 'always begin count from 0, index increments from previous
            'add subs
            .Item(1).SubCommandsCollection = Routing_IPX_SAP_Delete.InitializeNetshRoutingIPXSAPDeleteData

            'Adding a new Item
            .Item(2).DisplayName = "Dump"
            .Item(2).Switch = "dump"
            .Item(2).SyntaxPosition = 5
            .Item(2).Index = 2 'always begin count from 0, index increments from previous

            ' Dump is flagged to run on double-click. Its child list offers an optional output file.
            .Item(2).ExecuteOnDBLClick = True
            .Item(2).SubCommandsCollection = InitializeNetshRoutingIPXSAPDumpData()

            'Adding a new Item
            .Item(3).DisplayName = "Set"
            .Item(3).Switch = "set"
            .Item(3).SyntaxPosition = 5
            .Item(3).Index = 3 'always begin count from 0, index increments from previous
            'add subs
            .Item(3).SubCommandsCollection = Routing_IPX_SAP_Set.InitializeNetshRoutingIPXSAPSetData

            'Adding a new Item
            .Item(4).DisplayName = "Show"
            .Item(4).Switch = "show"
            .Item(4).SyntaxPosition = 5
            .Item(4).Index = 4 'always begin count from 0, index increments from previous
            'add subs
            .Item(4).SubCommandsCollection = Routing_IPX_SAP_Show.InitializeNetshRoutingIPXSAPShowData

            'Adding a new Item
            .Item(5).DisplayName = "Help"
            .Item(5).Switch = "?"
            .Item(5).SyntaxPosition = 6
            .Item(5).Index = 5 'always begin count from 0, index increments from previous

            .Item(5).ExecuteOnDBLClick = True


        End With
        Return _AllCommandsT
    End Function
    End Module


Module Routing_IPX_Set_Filter
    ''' <summary>
    ''' Builds a filter set list with the same fields, colours and positions 7 to 10 as the SAP set
    ''' filter list.
    ''' </summary>
    Function InitializeNetshRoutingIPXSetFilterData() As MyCommandItemCollection
        Dim _AllSubcommandsT As New MyCommandItemCollection

        With _AllSubcommandsT

            ' Count 4 gives Item(0) to Item(3), and the ReDim below reads it.
            .Count = 4

            ReDim .Item(.Count - 1)

            .ExtractDataOfSelectedItemOnly = False

            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1


            .Item(0).Index = 0 'always begin count from 0, index increments from previous

            .Item(0).DisplayName = "Interface Name"
            ' The same group value 43 appears on every Interface Name field, so keep it in step.
            .Item(0).SharedValuesGroupIndex = 43
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).AutoQuote = True
            .Item(0).BrowseDialogType = BrowseDialogTypeStruct.NicName
            .Item(0).IsRequired = True

            'These are to be set in order to tell which items have the same background color
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            '------------------------------------------------

            .Item(0).SyntaxPosition = 7


            'Adding a new Item


            .Item(1).Index = 1 'always begin count from 0, index increments from previous

            .Item(1).DisplayName = "Mode"
            .Item(1).InputControlType = InputControlTypeEnum.ComboBox
            .Item(1).AutoQuote = True
            .Item(1).IsRequired = True

            .Item(1).ComboBoxItems.Count = 2
            ' The combo count is set before this ReDim because the ReDim reads it.
            ReDim .Item(1).ComboBoxItems.Item(.Item(1).ComboBoxItems.Count - 1)

            'This array holds the list items to be added to the combo box
            'renaming the listitem
            'then you add the value of the listitem to the switch. The display name is just what is displayed
            .Item(1).ComboBoxItems.Item(0).DisplayName = "Input"
            .Item(1).ComboBoxItems.Item(0).Switch = "INPUT"
            'renaming the listitem
            'then you add the value of the listitem to the switch. The display name is just what is displayed 
            .Item(1).ComboBoxItems.Item(1).DisplayName = "Output"
            .Item(1).ComboBoxItems.Item(1).Switch = "OUTPUT"

            'These are to be set in order to tell which items have the same background color
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            '------------------------------------------------

            .Item(1).SyntaxPosition = 8


            'Adding a new Item


            .Item(2).Index = 2 'always begin count from 0, index increments from previous

            .Item(2).DisplayName = "Action"
            .Item(2).InputControlType = InputControlTypeEnum.ComboBox

            .Item(2).ComboBoxItems.Count = 2
            ' Count 2 gives the Deny and Permit entries 0 and 1.
            ReDim .Item(2).ComboBoxItems.Item(.Item(2).ComboBoxItems.Count - 1)

            'This array holds the list items to be added to the combo box
            'renaming the listitem
            'then you add the value of the listitem to the switch. The display name is just what is displayed
            .Item(2).ComboBoxItems.Item(0).DisplayName = "Deny"
            .Item(2).ComboBoxItems.Item(0).Switch = "DENY"
            'renaming the listitem
            'then you add the value of the listitem to the switch. The display name is just what is displayed 
            .Item(2).ComboBoxItems.Item(1).DisplayName = "Permit"
            .Item(2).ComboBoxItems.Item(1).Switch = "PERMIT"

            .Item(2).AutoQuote = True
            .Item(2).IsRequired = True

            'These are to be set in order to tell which items have the same background color
            .Item(2).PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            '------------------------------------------------

            .Item(2).SyntaxPosition = 9

            'Adding a new Item

            .Item(3).Index = 3 'always begin count from 0, index increments from previous

            .Item(3).DisplayName = "Help"
            .Item(3).Switch = "/?"
            .Item(3).ExecuteOnDBLClick = True


            .Item(3).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(3).IsHelpItem = True

            ' 8 + 2 gives 10, one past Action at 9.
            .Item(3).SyntaxPosition = 8 + 2

        End With
        Return _AllSubcommandsT
    End Function
End Module

Module Routing_IPX_Set_Global
    ''' <summary>
    ''' Builds the leaf list for the global logging setting: one level choice at position 7, then
    ''' help at 8.
    ''' </summary>
    Function InitializeNetshRoutingIPXSetGlobalData() As MyCommandItemCollection
        Dim _AllSubcommandsT As New MyCommandItemCollection

        With _AllSubcommandsT

            .Count = 2

            ReDim .Item(.Count - 1)

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1


            'Adding a new Item

            With .Item(0)

                .Index = 0 'always begin count from 0, index increments from previous

                .DisplayName = "Logging level"
                ' The switch ends in = with no trailing space, unlike the dump switch "> ".
                .Switch = "LOGLEVEL="
                .InputControlType = InputControlTypeEnum.ComboBox
                ' No IsRequired is set, so the level may be left out.
                .AutoQuote = True

                ' Four levels, so entries 0 to 3.
                .ComboBoxItems.Count = 4
                ReDim .ComboBoxItems.Item(.ComboBoxItems.Count - 1)

                'This array holds the list items to be added to the combo box
                'renaming the listitem
                'then you add the value of the listitem to the switch. The display name is just what is displayed
                .ComboBoxItems.Item(0).DisplayName = "None"
                ' NONE is upper case, while the other three switches keep the same mixed case as
                ' their display names.
                .ComboBoxItems.Item(0).Switch = "NONE"
                'renaming the listitem
                'then you add the value of the listitem to the switch. The display name is just what is displayed 
                .ComboBoxItems.Item(1).DisplayName = "Errors_Only"
                .ComboBoxItems.Item(1).Switch = "Errors_Only"

                'renaming the listitem
                'then you add the value of the listitem to the switch. The display name is just what is displayed 
                .ComboBoxItems.Item(2).DisplayName = "Warnings_And_Errors"
                .ComboBoxItems.Item(2).Switch = "Warnings_And_Errors"

                'renaming the listitem
                'then you add the value of the listitem to the switch. The display name is just what is displayed 
                .ComboBoxItems.Item(3).DisplayName = "Maximum_Information"
                .ComboBoxItems.Item(3).Switch = "Maximum_Information"

                .ConcatenateTextValueToPrevText = True

                'These are to be set in order to tell which items have the same background color
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                '------------------------------------------------

                .SyntaxPosition = 7

            End With

            'Adding a new Item

            With .Item(1)

                .Index = 1 'always begin count from 0, index increments from previous

                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True


                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True

                ' Help sits at 8, one past the level at 7.
                .SyntaxPosition = 8

            End With
        End With
        Return _AllSubcommandsT
    End Function
End Module
