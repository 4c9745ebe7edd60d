' Builds the leaf list for the OSPF set routefilter command. It has the same shape as the
' protofilter list: one required action= field whose combo offers drop or accept, then a help
' item. The two items take slots 0 and 1 and SyntaxPositions 8 and 9.
Option Explicit On 
Option Strict On

Module Routing_IP_OSPF_Set_RouteFilter

    Public Function InitializeNetshRoutingIPOSPFSetRouteFilterData() As MyCommandItemCollection
        Dim retColl As New MyCommandItemCollection
        Dim ReUsedItemPointer As MyCommandItem

        ' Count is assigned before the ReDim so the upper bound comes from it: 2 minus 1 gives
        ' Item(1).
        retColl.Count = 2
        ReDim retColl.Item(retColl.Count - 1)
        retColl.ExtractDataOfSelectedItemOnly = False
        retColl.IsEndOfBranch = True
        retColl.CurrentlySelectedItemIndex = -1
        retColl.ParentName = "Netsh routing IP OSPF Set RouteFilter"

        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 0
            .DisplayName = "Action"
            .Switch = "action="
            .InputControlType = InputControlTypeEnum.TextAndComboBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            .AutoQuote = True
            .IsRequired = True
            ' The combo count and the ReDim upper bound of 1 must agree for both choices to have a
            ' slot.
            .ComboBoxItems.Count = 2
            ReDim .ComboBoxItems.Item(1)
            ' These two entries use the same drop and accept Switch words as the protofilter list.
            .ComboBoxItems.Item(0).DisplayName = "Drop"
            .ComboBoxItems.Item(0).Switch = "drop"
            .ComboBoxItems.Item(1).DisplayName = "Accept"
            .ComboBoxItems.Item(1).Switch = "accept"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With
        retColl.Item(0) = ReUsedItemPointer

        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 1
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 9
        End With
        retColl.Item(1) = ReUsedItemPointer

        Return retColl
    End Function

End Module
