''' <summary>
''' Builds the leaf collection for the rtmroute keyword, eight entries in all. Destination address
''' and mask are required, an interface name-or-index field follows, and next hop, preference,
''' metric and a view drop-down are optional, ending with Help. The required and interface entries
''' use the group-1 background and the optional tail uses group-2. Syntax positions run without gaps
''' from 6 to 13 in array order.
''' </summary>
Module Routing_IP_Set_NonPersitentRoute

    Public Function InitializeNetshRoutingIPSetNonPersitentRouteData() As MyCommandItemCollection

        With InitializeNetshRoutingIPSetNonPersitentRouteData

            .Count = 8
            ' Bound 7 gives eight slots, matching Count 8. Each With block below fills one slot
            ' and sets Index to that same slot number.
            .Item = New MyCommandItem(7) {}
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

        End With
        With InitializeNetshRoutingIPSetNonPersitentRouteData.Item(0)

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
        With InitializeNetshRoutingIPSetNonPersitentRouteData.Item(1)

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
        With InitializeNetshRoutingIPSetNonPersitentRouteData.Item(2)

            .Index = 2
            .DisplayName = "Interface Name/Index"
            .Switch = "nameorindex="
            ' Group 43 is the number given to every interface-name field in this document
            ' (persistentroute, updateroutes, show filter and show interface), so all of them are
            ' tied to one group. This field sets no IsRequired, so it keeps the default, unlike
            ' the persistentroute counterpart.
            .SharedValuesGroupIndex = 43
            .ConcatenateTextValueToPrevText = True
            .BrowseDialogType = BrowseDialogTypeStruct.NicName
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8

        End With
        ' Next hop is the only entry here, apart from Help, that does not set AutoQuote.
        With InitializeNetshRoutingIPSetNonPersitentRouteData.Item(3)

            .Index = 3
            .DisplayName = "Next Hop"
            .Switch = "nhop="
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            ' From here on the entries switch to the group-2 background, which separates the
            ' optional tail from the leading required block.
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 9

        End With
        With InitializeNetshRoutingIPSetNonPersitentRouteData.Item(4)

            .Index = 4
            .DisplayName = "Preference"
            .Switch = "preference="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 10

        End With
        With InitializeNetshRoutingIPSetNonPersitentRouteData.Item(5)

            .Index = 5
            .DisplayName = "Metric"
            .Switch = "metric="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 11

        End With
        With InitializeNetshRoutingIPSetNonPersitentRouteData.Item(6)

            .Index = 6
            .DisplayName = "View"
            .Switch = "view="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Array bound 2 gives three choices, matching Count 3 on the next line. The array is
            ' allocated before Count is set, the reverse of the loglevel list, which does not
            ' matter because both are plain field assignments.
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
            .SyntaxPosition = 12

        End With
        With InitializeNetshRoutingIPSetNonPersitentRouteData.Item(7)

            .Index = 7
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 13

        End With
    End Function

End Module
