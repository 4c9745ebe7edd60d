''' <summary>
''' Builds the two-item leaf list for the OSPF set protofilter command. It holds a required action=
''' field offering drop or accept, then a help item. Count 2 sizes the array to slots 0 and 1, and
''' each item is built in a fresh object before it is stored.
''' </summary>
Module Routing_IP_OSPF_Set_ProtoFilter

    Public Function InitializeNetshRoutingIPOSPFSetProtoFilterData() As MyCommandItemCollection
        Dim retColl As New MyCommandItemCollection
        Dim ReUsedItemPointer As MyCommandItem

        retColl.Count = 2
        ReDim retColl.Item(retColl.Count - 1)
        retColl.ExtractDataOfSelectedItemOnly = False
        retColl.IsEndOfBranch = True
        retColl.CurrentlySelectedItemIndex = -1
        retColl.ParentName = "Netsh routing IP OSPF Set ProtoFilter"

        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 0
            .DisplayName = "Action"
            .Switch = "action="
            .InputControlType = InputControlTypeEnum.TextAndComboBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            .AutoQuote = True
            .IsRequired = True
            ' Count 2 and ReDim Item(1) must match. Upper bound 1 gives slots 0 and 1 for the drop
            ' and accept choices.
            .ComboBoxItems.Count = 2
            ReDim .ComboBoxItems.Item(1)
            .ComboBoxItems.Item(0).DisplayName = "Drop"
            .ComboBoxItems.Item(0).Switch = "drop"
            .ComboBoxItems.Item(1).DisplayName = "Accept"
            .ComboBoxItems.Item(1).Switch = "accept"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Action sits at SyntaxPosition 8 rather than 7, and help follows at 9.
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
