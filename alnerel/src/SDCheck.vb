''' <summary>
''' Builds the option list for the SDCheck command as a MyCommandItemCollection: two required text
''' fields, two dump check boxes that exclude each other, a debug check box, three credential text
''' fields and a help item at the end. Each block below fills tmpItem, grows the Item array by one
''' slot and stores the item there, so the blocks' order is the array order. The same counter gives
''' each item its Index and its slot. A second counter sets SyntaxPosition. Count is set once, after
''' the last item.
''' </summary>
Module SDCheck
''' <summary>
''' Builds and returns a new collection on every call; no state is kept between calls.
''' </summary>
Public Function InitializeSDCheckData() As MyCommandItemCollection

    Dim this As New MyCommandItemCollection
    With this
        'Default values for the collection
        .ExtractDataOfSelectedItemOnly = False
        .IsEndOfBranch = True
        .CurrentlySelectedItemIndex = -1 'Not used because the command does not support whatif

        'Initialuze the individual items in the collection
        Dim tmpItem As New MyCommandItem
        ' Starts at -1 so the first increment gives 0. It is both the item's Index and its slot in
        ' the Item array, so the two always match.
        Dim ItemNumber As Integer = -1
        ' Starts at 2 so the first item gets SyntaxPosition 3; the nine items here take positions
        ' 3 through 11 in block order.
        Dim ItemOrdinal As Integer = 2


        With tmpItem
            ' Server name
            tmpItem = InitializeMyCommandItem()
            ItemNumber += 1
            ItemOrdinal += 1
            .Index = ItemNumber
            .DisplayName = "Server Name"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = ItemOrdinal
            ' ReDim Preserve grows the array to ItemNumber + 1 slots and keeps the items stored
            ' before. Here ItemNumber is 0, so the array has one slot.
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = tmpItem
            ' Object name
            tmpItem = InitializeMyCommandItem()
            ItemNumber += 1
            ItemOrdinal += 1
            .Index = ItemNumber
            .DisplayName = "Object Name"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = tmpItem
            ' -dumpsd
            tmpItem = InitializeMyCommandItem()
            ItemNumber += 1
            ItemOrdinal += 1
            .Index = ItemNumber
            .DisplayName = "Dump First Security Descriptor"
            .Switch = "-dumpsd"
            ' Each dump check box puts the other's switch, followed by a hyphen, in its
            ' ExclusiveList, so -dumpsd and -dumpall name each other as a pair.
            .ExclusiveList = "-dumpall-"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = tmpItem
            ' -dumpall
            tmpItem = InitializeMyCommandItem()
            ItemNumber += 1
            ItemOrdinal += 1
            .Index = ItemNumber
            .DisplayName = "Dump All Security Descriptors"
            .Switch = "-dumpall"
            .ExclusiveList = "-dumpsd-"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = tmpItem

            ' Debug
            tmpItem = InitializeMyCommandItem()
            ItemNumber += 1
            ItemOrdinal += 1
            .Index = ItemNumber
            .DisplayName = "Debug(Verbose)"
            .Switch = "-debug"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = tmpItem

            ' Domain
            tmpItem = InitializeMyCommandItem()
            ItemNumber += 1
            ItemOrdinal += 1
            .Index = ItemNumber
            .DisplayName = "Domain Name"
            .Switch = "-domain:"
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            ' Domain, User and Password use the group 2 background instead of group 1, which sets
            ' the three credential fields apart from the items above.
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = tmpItem

            ' User
            tmpItem = InitializeMyCommandItem()
            ItemNumber += 1
            ItemOrdinal += 1
            .Index = ItemNumber
            .DisplayName = "User Name"
            .Switch = "-user:"
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = tmpItem

            ' pwd
            tmpItem = InitializeMyCommandItem()
            ItemNumber += 1
            ItemOrdinal += 1
            .Index = ItemNumber
            .DisplayName = "Password"
            .Switch = "-pwd:"
            ' The policy names the -user: switch of the User Name item just above, which ties
            ' Password to it; the rest of the string is kept as written.
            .DependencyPolicies = "-user:^14~24"
            .IsPassword = True
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = tmpItem

            ' Help is built with New rather than InitializeMyCommandItem and is always added last;
            ' after its increments ItemNumber is 8 and ItemOrdinal is 11.
            Dim HelpItem As New MyCommandItem
            ItemNumber += 1
            ItemOrdinal += 1
            HelpItem.Index = ItemNumber
            HelpItem.DisplayName = "Help"
            HelpItem.Switch = "/?"
            HelpItem.ExecuteOnDBLClick = True
            HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            HelpItem.IsHelpItem = True
            HelpItem.SyntaxPosition = ItemOrdinal
            ReDim Preserve this.Item(ItemNumber)
            this.Item(ItemNumber) = HelpItem

            ' Count is set only after the last item, so it equals the array length: ItemNumber 8 +
            ' 1 = 9.
            this.Count = ItemNumber + 1
        End With
    End With
    InitializeSDCheckData = this
End Function
End Module
