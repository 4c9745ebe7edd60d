''' <summary>
''' Builds the leaf collection for the persistentroute keyword, nine entries in all. It mirrors the
''' rtmroute collection field for field with two differences. The interface field takes a name only
''' and is required. A protocol drop-down is inserted after next hop, which pushes preference,
''' metric, view and Help one slot later, so syntax positions run from 6 through 14.
''' </summary>
Module Routing_IP_Set_PersistentRoute

    Public Function InitializeNetshRoutingIPSetPersistentRouteData() As MyCommandItemCollection

        With InitializeNetshRoutingIPSetPersistentRouteData

            .Count = 9
            ' Bound 8 means nine slots. Count 9 and the Index values 0..8 below must all change
            ' together if an entry is added.
            .Item = New MyCommandItem(8) {}
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

        End With
        With InitializeNetshRoutingIPSetPersistentRouteData.Item(0)

            .Index = 0
            .DisplayName = "Destination Address"
            .Switch = "dest="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6

        End With
        With InitializeNetshRoutingIPSetPersistentRouteData.Item(1)

            .Index = 1
            .DisplayName = "Destination Mask"
            .Switch = "mask="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7

        End With
        ' Unlike the nameorindex= field in rtmroute, this one uses name= and sets IsRequired,
        ' making three required entries. It keeps shared value group 43 and the NIC-name browse
        ' dialog.
        With InitializeNetshRoutingIPSetPersistentRouteData.Item(2)

            .Index = 2
            .DisplayName = "Interface Name"
            .Switch = "name="
            .SharedValuesGroupIndex = 43
            .ConcatenateTextValueToPrevText = True
            .BrowseDialogType = BrowseDialogTypeStruct.NicName
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8

        End With
        ' As in rtmroute, next hop leaves AutoQuote unset. It and the protocol drop-down are the
        ' only non-Help entries here without it.
        With InitializeNetshRoutingIPSetPersistentRouteData.Item(3)

            .Index = 3
            .DisplayName = "Next Hop"
            .Switch = "nhop="
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 9

        End With
        With InitializeNetshRoutingIPSetPersistentRouteData.Item(4)

            .Index = 4
            .DisplayName = "Protocol"
            .Switch = "proto="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Two choices, so bound 1 matches Count 2 on the next line; each label is paired with
            ' the keyword in its Switch.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Static"
            .ComboBoxItems.Item(0).Switch = "static"
            .ComboBoxItems.Item(1).DisplayName = "Do not trigger demand-dial connection"
            .ComboBoxItems.Item(1).Switch = "nondod"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 10

        End With
        With InitializeNetshRoutingIPSetPersistentRouteData.Item(5)

            .Index = 5
            .DisplayName = "Preference"
            .Switch = "preference="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 11

        End With
        With InitializeNetshRoutingIPSetPersistentRouteData.Item(6)

            .Index = 6
            .DisplayName = "Metric"
            .Switch = "metric="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 12

        End With
        ' The view drop-down matches rtmroute's, with the same three choices. Only its syntax
        ' position, 13, differs, because the protocol entry sits before it.
        With InitializeNetshRoutingIPSetPersistentRouteData.Item(7)

            .Index = 7
            .DisplayName = "View"
            .Switch = "view="
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
            .ComboBoxItems.Count = 3
            .ComboBoxItems.Item(0).DisplayName = "Unicast"
            .ComboBoxItems.Item(0).Switch = "unicast"
            .ComboBoxItems.Item(1).DisplayName = "Multicast"
            .ComboBoxItems.Item(1).Switch = "multicast"
            .ComboBoxItems.Item(2).DisplayName = "Both"
            .ComboBoxItems.Item(2).Switch = "both"
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 13

        End With
        ' Help closes the collection at position 14, one after the view drop-down.
        With InitializeNetshRoutingIPSetPersistentRouteData.Item(8)

            .Index = 8
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 14

        End With
    End Function

End Module
