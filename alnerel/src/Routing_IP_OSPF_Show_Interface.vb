''' <summary>
''' Builds the two-item leaf list for showing an OSPF interface: a required name= field with a
''' NicName browse dialog, and a help item.
''' </summary>
Module Routing_IP_OSPF_Show_Interface

    Public Function InitializeNetshRoutingIPOSPFShowInterfaceData() As MyCommandItemCollection
        Dim retColl As New MyCommandItemCollection
        Dim ReUsedItemPointer As MyCommandItem

        retColl.Count = 2
        ReDim retColl.Item(retColl.Count - 1)
        retColl.ExtractDataOfSelectedItemOnly = False
        retColl.IsEndOfBranch = True
        retColl.CurrentlySelectedItemIndex = -1
        retColl.ParentName = "Netsh routing IP OSPF Show Interface"

        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 0
            .DisplayName = "Interface Name"
            .Switch = "name="
            ' This field shares group 43 with the name field of the set interface list.
            .SharedValuesGroupIndex = 43
            .BrowseDialogType = BrowseDialogTypeStruct.NicName
            .InputControlType = InputControlTypeEnum.TextBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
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
            ' Help takes SyntaxPosition 9 while the name field is at 7, so no item in this list
            ' uses 8.
            .SyntaxPosition = 9
        End With
        retColl.Item(1) = ReUsedItemPointer

        Return retColl
    End Function

End Module
