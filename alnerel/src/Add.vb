''' <summary>
''' Builds the argument table for adding an interface through netsh. It is a fixed three-slot
''' collection holding a required name text box, a type combo box with a single "full" choice, and a
''' help entry. Slots are filled in array order, and each item's Index equals its slot.
''' </summary>
Module Interface_Add_Interface
    Public Function InitializeNetshInterfaceAddInterfaceData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection, temp As MyCommandItem
        With result
            ' Count must be the ReDim upper bound plus one: 3 items means ReDim .Item(2), for
            ' slots 0 to 2.
            .Count = 3
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies outside the 0-based slots, so no item starts out as the current selection.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh interface Add interface"
            'name=<string>               ** Enter the interface name **
            'type=<string>               ** Enter the type. Type can be "full" **
            .Item(0).Index = 0
            .Item(0).DisplayName = "Name"
            .Item(0).Switch = "name="
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).ConcatenateTextValueToPrevText = True
            .Item(0).AutoQuote = True
            .Item(0).IsRequired = True
            .Item(0).SyntaxPosition = 6
            .Item(1).Index = 1
            .Item(1).DisplayName = "Type"
            .Item(1).Switch = "type="
            .Item(1).InputControlType = InputControlTypeEnum.ComboBox
            ' The combo list is sized for one entry (upper bound 0), and the Count of 1 on the
            ' next line must agree with it.
            ReDim .Item(1).ComboBoxItems.Item(0)
            .Item(1).ComboBoxItems.Count = 1
            .Item(1).ComboBoxItems.Item(0).DisplayName = "Full"
            .Item(1).ComboBoxItems.Item(0).Switch = "full"
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).ConcatenateTextValueToPrevText = True
            .Item(1).AutoQuote = True
            .Item(1).SyntaxPosition = 7
            'help
            temp = New MyCommandItem
            With temp
                .Index = 2
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 8
            End With
            .Item(2) = temp
        End With
        InitializeNetshInterfaceAddInterfaceData = result
    End Function
End Module
