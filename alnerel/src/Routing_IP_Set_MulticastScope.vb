''' <summary>
''' Builds the leaf collection for the multicast scope keyword: three required text fields for group
''' address, group mask and scope name, followed by Help. Each field sets AutoQuote and
''' ConcatenateTextValueToPrevText and gets its own syntax position (6, 7 and 8), so the three
''' values occupy consecutive slots with Help at 9.
''' </summary>
Module Routing_IP_Set_MulticastScope

    Public Function InitializeNetshRoutingIPSetMulticastScopeData() As MyCommandItemCollection

        With InitializeNetshRoutingIPSetMulticastScopeData

            .Count = 4
            .Item = New MyCommandItem(3) {}
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

        End With
        ' All three text fields share the group-1 background and IsRequired True. None offers a
        ' browse dialog or a shared value group, unlike the interface-name fields in the route and
        ' update collections.
        With InitializeNetshRoutingIPSetMulticastScopeData.Item(0)

            .Index = 0
            .DisplayName = "Group Address"
            .Switch = "grpaddr="
            .ConcatenateTextValueToPrevText = True
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6

        End With
        With InitializeNetshRoutingIPSetMulticastScopeData.Item(1)

            .Index = 1
            .DisplayName = "Group Mask"
            .Switch = "grpmask="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7

        End With
        With InitializeNetshRoutingIPSetMulticastScopeData.Item(2)

            .Index = 2
            .DisplayName = "Scope Name"
            .Switch = "scopename="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8

        End With
        ' Help takes the slot after the last field, here 9, and uses the help background color
        ' rather than a group color.
        With InitializeNetshRoutingIPSetMulticastScopeData.Item(3)

            .Index = 3
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 9

        End With
    End Function

End Module
