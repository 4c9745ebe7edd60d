Module Route
    ''' <summary>
    ''' Builds the route list in a fixed array, filling each slot by its index. Syntax positions are
    ''' fixed at 2 to 11 and never read or move globalNextSyntaxPosition_, unlike the other lists.
    ''' </summary>
    Public Function InitializeRouteData() As MyCommandItemCollection

        Dim MyCommandItemCollection As New MyCommandItemCollection

        With MyCommandItemCollection
            'Whether the "ExtractDataOfSelectedItemOnly" property should be true or false
            '   is determined as follows:
            '   This property should be TRUE only if all the switches are mutually exclusive
            '   (i.e. if the user can select AT MOST 1 switch at a time).
            '   It should be false if the logic requires that ALL switches be parsed, even if
            '   selected simultaneously, OR if the parameter selected by the user requires
            '   additional values to be written out in the command line. In the latter case,
            '   this property should be false EVEN IF the switches are MUTUALLY EXCLUSIVE.
            '   If the parameters require additional values to be expressed in the command
            '   line, then the output will can only be produced by the logic of this component
            '   if the ExtractDataOfSelectedItemOnly property is placed in document parse
            '   mode (false).
            .Count = 10
            ' Count must be set first because the ReDim uses it: 10 gives slots 0 to 9. A new item
            ' needs Count raised, or assigning its slot goes past the array bound and throws.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Route"
        End With

        Dim MyCommandItem0 As New MyCommandItem
        With MyCommandItem0
            .Index = 0
            .DisplayName = "Clear All Gateway Entries"
            .Switch = "-f"
            ' Items 0, 2 and 4 to 8 name -p here. That string must match the switch of the
            ' Persistent item.
            .DependentExclusionList = "-p"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 2
        End With
        MyCommandItemCollection.Item(0) = MyCommandItem0

        Dim MyCommandItem1 As New MyCommandItem
        With MyCommandItem1
            .Index = 1
            .DisplayName = "Persistent"
            .Switch = "-p"
            .InputControlType = InputControlTypeEnum.CheckBox
            ' "Add" is the display name of a Command combo entry, not a switch, so renaming that
            ' entry breaks this link.
            .DependencyPolicies = "Add^14~24"
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 3
        End With
        MyCommandItemCollection.Item(1) = MyCommandItem1

        Dim MyCommandItem2 As New MyCommandItem
        With MyCommandItem2
            .Index = 2
            .DisplayName = "force IP version"
            .DependentExclusionList = "-p"
            .InputControlType = InputControlTypeEnum.ComboBox
            .ForceTextValueColorToSwitchColor = True

            ' The call with (True, True) comes before any entry is added. Each SetComboBoxData
            ' call then takes its index from IncrementComboIndex(False, False), so the call order
            ' sets the entry order.
            IncrementComboIndex(True, True)
            Call SetComboBoxData(.ComboBoxItems, "Internet Protocol version 4", "-4", IncrementComboIndex(False, False))

            Call SetComboBoxData(.ComboBoxItems, "Internet Protocol version 6", "-6", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With
        MyCommandItemCollection.Item(2) = MyCommandItem2

        Dim MyCommandItem3 As New MyCommandItem
        With MyCommandItem3
            .DisplayName = "Command"
            .Index = 3
            .InputControlType = InputControlTypeEnum.ComboBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .IsRequired = True
            .SyntaxPosition = 5

            'THE NUMBER OF COMMAND ITEMS IN THE COMBOBOX DROP DOWN LIST MUST BE DECLARED
            '   AND DEFINED EXPLICITLY BEFORE PLUGGING IN VALUES (Contrary with CheckBoxLists).
            '   WITH COMBOBOXES, THE NUMBER OF ITEMS CAN BE INCREASED (BY PROGRAMMING)
            '   CONTINUOSLY BUT THIS ACT IS NOT ALLOWED WHILE CHECKBOXLISTS ARE POPULATED IN
            '   THE CORRESPONDING FORM
            ReDim .ComboBoxItems.Item(3)
            ' Count must be the ReDim upper bound plus one: bound 3 gives four entries. A fifth
            ' entry needs both values changed.
            .ComboBoxItems.Count = 4

            .ComboBoxItems.Item(0).DisplayName = "Print"
            .ComboBoxItems.Item(0).Switch = "print"
            .ComboBoxItems.Item(1).DisplayName = "Add"
            .ComboBoxItems.Item(1).Switch = "add"
            .ComboBoxItems.Item(2).DisplayName = "Delete"
            .ComboBoxItems.Item(2).Switch = "delete"
            .ComboBoxItems.Item(3).DisplayName = "Change"
            .ComboBoxItems.Item(3).Switch = "change"
        End With
        MyCommandItemCollection.Item(3) = MyCommandItem3

        Dim MyCommandItem4 As New MyCommandItem
        With MyCommandItem4
            .Index = 4
            ' Destination and Gateway have no Switch, so only their SyntaxPosition places their
            ' text in the line.
            .DisplayName = "Destination"
            .DependentExclusionList = "-p"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6
        End With
        MyCommandItemCollection.Item(4) = MyCommandItem4

        Dim MyCommandItem5 As New MyCommandItem
        With MyCommandItem5
            .Index = 5
            .DisplayName = "Destination Mask"
            .Switch = "mask"
            .DependentExclusionList = "-p"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        MyCommandItemCollection.Item(5) = MyCommandItem5

        Dim MyCommandItem6 As New MyCommandItem
        With MyCommandItem6
            .Index = 6
            .DisplayName = "Gateway"
            .DependentExclusionList = "-p"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With
        MyCommandItemCollection.Item(6) = MyCommandItem6

        Dim MyCommandItem7 As New MyCommandItem
        With MyCommandItem7
            .Index = 7
            .DisplayName = "Interface Number"
            .Switch = "if"
            .DependentExclusionList = "-p"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With
        MyCommandItemCollection.Item(7) = MyCommandItem7

        Dim MyCommandItem8 As New MyCommandItem
        With MyCommandItem8
            .Index = 8
            .DisplayName = "Route Metric"
            .Switch = "metric"
            .DependentExclusionList = "-p"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With
        MyCommandItemCollection.Item(8) = MyCommandItem8

        ' Help takes slot 9, the top bound created from Count 10.
        Dim MyCommandItem9 As New MyCommandItem
        With MyCommandItem9
            .Index = 9
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 11
        End With
        MyCommandItemCollection.Item(9) = MyCommandItem9

        Return MyCommandItemCollection

    End Function

End Module
