''' <summary>
''' Builds the item list for setting DNS credentials: an optional target server, then required user
''' name, domain and password fields, and a help item. Each item is taken from
''' InitializeMyCommandItem, given the next index, and stored after ReDim Preserve grows the Item
''' array by one. The password item is flagged IsPassword and is the only parameter here without
''' AutoQuote. Count is set from the last index, and the collection goes back marked end of branch
''' with nothing selected.
''' </summary>
Module DHCP_V4_Set_DNSCredentials

    Public Function InitializeNetshDHCPV4SetDNSCredentialsData() As MyCommandItemCollection
        Dim tmpCommandItemCollection As MyCommandItemCollection = Nothing
        With tmpCommandItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True '//there are no other parameters AFTER this command. 
            .CurrentlySelectedItemIndex = -1 'at the moment, nothing is selected.
        End With
        Dim tmpCommandItem As MyCommandItem
        Dim CurrentItemIndex As Integer = -1
        ' Five increments follow: user name 9, domain 10, password 11, help 12; the server's step
        ' to 8 is not used.
        Dim syntaxPosition As Integer = 7

        '----------------------------------------------
        tmpCommandItem = InitializeMyCommandItem()
        CurrentItemIndex += 1
        syntaxPosition += 1
        With tmpCommandItem
            .Index = CurrentItemIndex
            .DisplayName = "target server"
            .SharedValuesGroupIndex = 9 'the target server shares the tag from any other target server.
            .InputControlType = InputControlTypeEnum.TextBox '//1-->textbox, 2-->label, 3-->number from the other control, 4-->number from the other control*4, 5-->combobox 
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Fixed at 4 rather than the counter; the credential items take the counter's values
            ' in the order they are added.
            .SyntaxPosition = 4
        End With
        With tmpCommandItemCollection
            ReDim Preserve .Item(CurrentItemIndex)
            ' The first ReDim Preserve, to index 0, creates the array; later ones extend it and
            ' keep what is already stored.
            .Item(CurrentItemIndex) = tmpCommandItem
        End With
        '----------------------------------------------
        tmpCommandItem = InitializeMyCommandItem()
        CurrentItemIndex += 1
        syntaxPosition += 1
        With tmpCommandItem
            .Index = CurrentItemIndex
            .DisplayName = "user name"
            .InputControlType = InputControlTypeEnum.TextBox '//1-->textbox, 2-->label, 3-->number from the other control, 4-->number from the other control*4, 5-->combobox 
            ' A Users browse dialog is offered for filling in the name.
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        With tmpCommandItemCollection
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = tmpCommandItem
        End With
        '----------------------------------------------
        tmpCommandItem = InitializeMyCommandItem()
        CurrentItemIndex += 1
        syntaxPosition += 1
        With tmpCommandItem
            .Index = CurrentItemIndex
            .DisplayName = "domain"
            .InputControlType = InputControlTypeEnum.TextBox '//1-->textbox, 2-->label, 3-->number from the other control, 4-->number from the other control*4, 5-->combobox 
            ' Required like the user name and password, so all three credential parts are marked
            ' IsRequired.
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        With tmpCommandItemCollection
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = tmpCommandItem
        End With
        '----------------------------------------------
        tmpCommandItem = InitializeMyCommandItem()
        CurrentItemIndex += 1
        syntaxPosition += 1
        With tmpCommandItem
            .Index = CurrentItemIndex
            .DisplayName = "Password"
            .InputControlType = InputControlTypeEnum.TextBox '//1-->textbox, 2-->label, 3-->number from the other control, 4-->number from the other control*4, 5-->combobox 
            .IsRequired = True
            .IsPassword = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        With tmpCommandItemCollection
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = tmpCommandItem
        End With

        '----------------------------------------------
        Dim helpItem As MyCommandItem
        ' Help takes index 4 and position 12, after the three credential items.
        CurrentItemIndex += 1 : syntaxPosition += 1
        With helpItem
            .Index = CurrentItemIndex
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = syntaxPosition
        End With
        With tmpCommandItemCollection
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = helpItem
        End With
        '----------------------------------------------
        tmpCommandItemCollection.Count = CurrentItemIndex + 1

        ' Count was 4 + 1 = 5, covering indexes 0 to 4.
        Return tmpCommandItemCollection

    End Function
End Module
