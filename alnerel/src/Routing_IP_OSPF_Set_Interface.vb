''' <summary>
''' Builds the leaf parameter list for setting an OSPF interface: fifteen switch fields such as
''' name=, hello= or mtu=, followed by a help item. Each item is filled in a freshly created object
''' and then stored at the slot equal to its Index. SyntaxPosition runs from 7 to 22, so it always
''' equals Index plus 7. The collection is marked as the end of a branch and does not limit
''' extraction to the selected item. Only the name and address fields are marked required.
''' </summary>
Module Routing_IP_OSPF_Set_Interface

    Public Function InitializeNetshRoutingIPOSPFSetInterfaceData() As MyCommandItemCollection
        Dim retColl As New MyCommandItemCollection
        Dim ReUsedItemPointer As MyCommandItem

        ' Count is set first and the array is sized from it. 16 gives ReDim Item(15), slots 0 to
        ' 15, so adding or removing an item here means changing only this number.
        retColl.Count = 16
        ReDim retColl.Item(retColl.Count - 1)
        ' This is False here, while the parent set menu uses True. IsEndOfBranch is set on this
        ' leaf list but not on that parent.
        retColl.ExtractDataOfSelectedItemOnly = False
        retColl.IsEndOfBranch = True
        retColl.CurrentlySelectedItemIndex = -1
        retColl.ParentName = "Netsh routing IP OSPF Set Interface"

        ' Each item starts from a New instance, so no setting from the previous item, such as
        ' IsRequired or a combo list, carries over before the With block fills it.
        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 0
            .DisplayName = "Interface Name"
            .Switch = "name="
            ' Group 43 is also given to the interface name field in the show interface list, so
            ' both fields use the same shared values group.
            .SharedValuesGroupIndex = 43
            .InputControlType = InputControlTypeEnum.TextBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            .AutoQuote = True
            .IsRequired = True
            ' This is the only field in the list with a browse dialog, and it uses the NicName
            ' type.
            .BrowseDialogType = BrowseDialogTypeStruct.NicName
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Position 7 comes right after the 6 used by the parent menu entries. Each later item
            ' adds one, up to 22 for help.
            .SyntaxPosition = 7
        End With
        retColl.Item(0) = ReUsedItemPointer

        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 1
            .DisplayName = "Address"
            .Switch = "addr="
            .InputControlType = InputControlTypeEnum.TextBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            .AutoQuote = True
            ' Address and the interface name are the only required fields. The mask and every
            ' field after it are optional.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With
        retColl.Item(1) = ReUsedItemPointer

        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 2
            .DisplayName = "Subnet Mask"
            .Switch = "mask="
            .InputControlType = InputControlTypeEnum.TextBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With
        retColl.Item(2) = ReUsedItemPointer

        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 3
            .DisplayName = "State"
            .Switch = "state="
            ' State is a text-and-combo input. Its choices come from the shared
            ' enableDisableCombo_ list instead of being built here.
            .InputControlType = InputControlTypeEnum.TextAndComboBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .ComboBoxItems = enableDisableCombo_
            .SyntaxPosition = 10
        End With
        retColl.Item(3) = ReUsedItemPointer

        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 4
            .DisplayName = "Area ID"
            .Switch = "areaid="
            .InputControlType = InputControlTypeEnum.TextBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
        End With
        retColl.Item(4) = ReUsedItemPointer

        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 5
            .DisplayName = "Type"
            .Switch = "type="
            .InputControlType = InputControlTypeEnum.TextAndComboBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            .AutoQuote = True
            ' Count 3 and ReDim Item(2) are set separately and must agree. Upper bound 2 gives the
            ' three slots 0 to 2 filled below.
            .ComboBoxItems.Count = 3
            ReDim .ComboBoxItems.Item(2)
            ' Each choice pairs a long label with a short Switch word, for example the label for
            ' NBMA with nbma.
            .ComboBoxItems.Item(0).DisplayName = "Non-broadcast multiple access (NBMA)"
            .ComboBoxItems.Item(0).Switch = "nbma"
            .ComboBoxItems.Item(1).DisplayName = "Point to point"
            .ComboBoxItems.Item(1).Switch = "p2p"
            .ComboBoxItems.Item(2).DisplayName = "Broadcast"
            .ComboBoxItems.Item(2).Switch = "broadcast"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 12
        End With
        retColl.Item(5) = ReUsedItemPointer


        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 6
            .DisplayName = "Priority"
            .Switch = "prio="
            .InputControlType = InputControlTypeEnum.TextBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 13
        End With
        retColl.Item(6) = ReUsedItemPointer

        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 7
            .DisplayName = "Transit Delay"
            .Switch = "transdelay="
            .InputControlType = InputControlTypeEnum.TextBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 14
        End With
        retColl.Item(7) = ReUsedItemPointer

        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 8
            .DisplayName = "Retrans Interval"
            .Switch = "retrans="
            .InputControlType = InputControlTypeEnum.TextBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 15
        End With
        retColl.Item(8) = ReUsedItemPointer

        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 9
            .DisplayName = "Hello Interval"
            .Switch = "hello="
            .InputControlType = InputControlTypeEnum.TextBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 16
        End With
        retColl.Item(9) = ReUsedItemPointer


        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 10
            .DisplayName = "Dead Interval"
            .Switch = "dead="
            .InputControlType = InputControlTypeEnum.TextBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 17
        End With
        retColl.Item(10) = ReUsedItemPointer

        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 11
            .DisplayName = "Poll Interval"
            .Switch = "poll="
            .InputControlType = InputControlTypeEnum.TextBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 18
        End With
        retColl.Item(11) = ReUsedItemPointer


        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 12
            .DisplayName = "Metric"
            .Switch = "metric="
            .InputControlType = InputControlTypeEnum.TextBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 19
        End With
        retColl.Item(12) = ReUsedItemPointer

        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 13
            .DisplayName = "Password"
            .Switch = "password="
            .InputControlType = InputControlTypeEnum.TextBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            ' This is the only field in this list with IsPassword set.
            .IsPassword = True
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 20
        End With
        retColl.Item(13) = ReUsedItemPointer


        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 14
            .DisplayName = "MTU Size"
            .Switch = "mtu="
            .InputControlType = InputControlTypeEnum.TextBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 21
        End With
        retColl.Item(14) = ReUsedItemPointer

        ' The help item sets no InputControlType or AutoQuote. It uses the help background color,
        ' IsHelpItem and double-click execution instead, and SyntaxPosition 22 (15 plus 7) puts it
        ' last.
        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 15
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 22
        End With
        retColl.Item(15) = ReUsedItemPointer

        Return retColl
    End Function

End Module
