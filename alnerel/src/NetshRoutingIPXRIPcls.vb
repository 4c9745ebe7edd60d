Option Strict On
Option Explicit On


Imports System.Drawing


Module Routing_IPX_RIP_Show_Filter
    ''' <summary>
    ''' Builds the leaf field list for the RIP show filter command: interface name, mode and help,
    ''' at syntax positions 7, 8 and 9 in array order.
    ''' </summary>
    Function InitializeNetshRoutingIPXRIPShowFilterData() As MyCommandItemCollection
        Dim _AllSubcommandsT As New MyCommandItemCollection

        With _AllSubcommandsT

            ' Count must be set before the ReDim that reads it. Count 3 gives Item(0) to Item(2),
            ' and each item's Index repeats its array position.
            .Count = 3

            ReDim .Item(.Count - 1)

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies outside the 0-based item range, so no item starts selected.
            .CurrentlySelectedItemIndex = -1

            'Adding a new Item

            With .Item(0)

                .Index = 0 'always begin count from 0, index increments from previous

                .DisplayName = "Interface Name"
                ' The same group value 43 is set on every Interface Name field in both files, so
                ' change them together.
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
                ' Mode has no IsRequired here, so only the interface is required to show filters,
                ' unlike the SAP add, delete and set filter lists.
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

                .SyntaxPosition = 9

            End With
        End With
        Return _AllSubcommandsT
    End Function
End Module

Module Routing_IPX_RIP_Show
    ''' <summary>
    ''' Menu under show. Filter opens the field list above, and Help shares syntax position 6 with
    ''' it.
    ''' </summary>
    Function InitializeNetshRoutingIPXRIPShowData() As MyCommandItemCollection
        Dim _AllCommandsT As New MyCommandItemCollection

With _AllCommandsT

    ' The literal bound 1 must stay equal to Count - 1. Adding an item means raising both this
    ' bound and Count.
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
    .Item(0).SubCommandsCollection = Routing_IPX_RIP_Show_Filter.InitializeNetshRoutingIPXRIPShowFilterData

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

    Module Routing_IPX_RIP
        ''' <summary>
        ''' Top RIP menu. Each verb sits at syntax position 5, one before the filter keyword at 6,
        ''' and the verb lists end at 7 to 9.
        ''' </summary>
        Function InitializeNetshRoutingIPXRIPData() As MyCommandItemCollection
            Dim _AllCommandsT As New MyCommandItemCollection

            With _AllCommandsT

                ' Bound 5 pairs with Count 6 below, and both change together.
                ReDim .Item(5) '0 based array so .Count - 1

                .Count = 6

                .ExtractDataOfSelectedItemOnly = True 'extract value of only selected listitem

                .CurrentlySelectedItemIndex = -1

                .ParentName = "Netsh Routing IPx"

                'Adding a new Item
                .Item(0).DisplayName = "Add"
                .Item(0).Switch = "add"
                .Item(0).SyntaxPosition = 5
                .Item(0).Index = 0 'always begin count from 0, index increments from previous
                'add subs
                .Item(0).SubCommandsCollection = Routing_IPX_RIP_Add.InitializeNetshRoutingIPXRIPAddData

                'Adding a new Item
                .Item(1).DisplayName = "Delete"
                .Item(1).Switch = "delete"
                .Item(1).SyntaxPosition = 5
                .Item(1).Index = 1 'always begin count from 0, index increments from previous
                'add subs
                .Item(1).SubCommandsCollection = Routing_IPX_RIP_Delete.InitializeNetshRoutingIPXRIPDeleteData

                'Adding a new Item
                .Item(2).DisplayName = "Dump"
                .Item(2).Switch = "dump"
                .Item(2).SyntaxPosition = 5
                .Item(2).Index = 2 'always begin count from 0, index increments from previous

                ' Dump is flagged to run on double-click, as the help items are. Its sub-menu
                ' offers an optional output file.
                .Item(2).ExecuteOnDBLClick = True
                .Item(2).SubCommandsCollection = InitializeNetshRoutingIPXRIPDumpData()

                'Adding a new Item
                .Item(3).DisplayName = "Set"
                .Item(3).Switch = "set"
                .Item(3).SyntaxPosition = 5
                .Item(3).Index = 3 'always begin count from 0, index increments from previous
                'add subs
                .Item(3).SubCommandsCollection = Routing_IPX_RIP_Set.InitializeNetshRoutingIPXRIPSetData

                'Adding a new Item
                .Item(4).DisplayName = "Show"
                .Item(4).Switch = "show"
                .Item(4).SyntaxPosition = 5
                .Item(4).Index = 4 'always begin count from 0, index increments from previous
                'add subs
                .Item(4).SubCommandsCollection = Routing_IPX_RIP_Show.InitializeNetshRoutingIPXRIPShowData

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
