''' <summary>
''' Builds the argument table for deleting an interface through netsh. A two-slot collection holds a
''' required, auto-quoted name text box at syntax position 6 and a help entry right after it at
''' position 7.
''' </summary>
Module Interface_Delete_Interface
    Public Function InitializeNetshInterfaceDeleteInterfaceData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection, temp As MyCommandItem
        With result
            ' Count 2 pairs with ReDim .Item(1), giving slots 0 and 1, which the name and help
            ' items fill in that order.
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh interface delete interface"
            'netsh int delete int name="name"
            .Item(0).Index = 0
            .Item(0).DisplayName = "Name"
            .Item(0).Switch = "name="
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).ConcatenateTextValueToPrevText = True
            .Item(0).AutoQuote = True
            .Item(0).IsRequired = True
            .Item(0).SyntaxPosition = 6
            'Help
            temp = New MyCommandItem
            With temp
                .Index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 7
            End With
            .Item(1) = temp
        End With
        InitializeNetshInterfaceDeleteInterfaceData = result
    End Function
End Module
