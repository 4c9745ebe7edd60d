' Builds the leaf parameter list for setting an OSPF virtual interface: seven value fields and a
' help item, eight in all. Each field is a text box with AutoQuote and
' ConcatenateTextValueToPrevText set. Every one of the seven is marked required, unlike the
' matching timers in the plain interface list, which are optional. Items are built one at a time
' in fresh objects and stored at the slot equal to their Index, with SyntaxPosition running from 7
' to 14.
Option Strict On
Option Explicit On 

Module Routing_IP_OSPF_Set_VirtInterface

    Public Function InitializeNetshRoutingIPOSPFSetVirtInterfaceData() As MyCommandItemCollection
        Dim retColl As New MyCommandItemCollection
        Dim ReUsedItemPointer As MyCommandItem

        ' Count 8 sizes the array through ReDim Item(7), giving slots 0 to 7, so adding an item
        ' means raising this count.
        retColl.Count = 8
        ReDim retColl.Item(retColl.Count - 1)
        retColl.ExtractDataOfSelectedItemOnly = False
        retColl.IsEndOfBranch = True
        retColl.CurrentlySelectedItemIndex = -1
        retColl.ParentName = "Netsh routing IP OSPF Set virtif"

        ' A fresh New for each item keeps settings such as IsRequired or IsPassword from carrying
        ' into the next item.
        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 0
            .DisplayName = "Transit Area ID"
            .Switch = "transareaid="
            .InputControlType = InputControlTypeEnum.TextBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' SyntaxPosition equals Index plus 7 throughout this list: transareaid= at 7,
            ' virtnbrid= at 8, and so on up to help at 14.
            .SyntaxPosition = 7
        End With
        retColl.Item(0) = ReUsedItemPointer

        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 1
            .DisplayName = "Virtual Neighbor ID"
            .Switch = "virtnbrid="
            .InputControlType = InputControlTypeEnum.TextBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With
        retColl.Item(1) = ReUsedItemPointer

        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 2
            .DisplayName = "Transit Delay"
            .Switch = "transdelay="
            .InputControlType = InputControlTypeEnum.TextBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            .AutoQuote = True
            ' Transit delay is required here, while the same transdelay= switch in the interface
            ' list is optional.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With
        retColl.Item(2) = ReUsedItemPointer

        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 3
            .DisplayName = "Retrans Interval"
            .Switch = "retrans="
            .InputControlType = InputControlTypeEnum.TextBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With
        retColl.Item(3) = ReUsedItemPointer

        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 4
            .DisplayName = "Hello Interval"
            .Switch = "hello="
            .InputControlType = InputControlTypeEnum.TextBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
        End With
        retColl.Item(4) = ReUsedItemPointer

        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 5
            .DisplayName = "Dead Interval"
            .Switch = "dead="
            .InputControlType = InputControlTypeEnum.TextBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 12
        End With
        retColl.Item(5) = ReUsedItemPointer

        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 6
            .DisplayName = "Password"
            .Switch = "password="
            .InputControlType = InputControlTypeEnum.TextBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            .AutoQuote = True
            .IsRequired = True
            ' The password field has both IsRequired and IsPassword set, and it is the only field
            ' here with IsPassword.
            .IsPassword = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 13
        End With
        retColl.Item(6) = ReUsedItemPointer

        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 7
            .DisplayName = "Help"
            .Switch = "/?"
            ' Help is the only item in this list without IsRequired or an input control type.
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 14
        End With
        retColl.Item(7) = ReUsedItemPointer

        Return retColl
    End Function

End Module
