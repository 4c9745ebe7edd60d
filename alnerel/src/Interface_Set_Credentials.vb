''' <summary>
''' Builds the argument table for setting the credentials netsh uses for an interface: a required
''' interface name, a required user, a domain and a password field, then help. Each item is built in
''' temp and stored into a fixed slot of a five-slot collection, with Index, slot and syntax
''' position (6 to 10) advancing together. InitializeNetshInterfaceSetData attaches this collection
''' as the sub-command list of its credentials entry.
''' </summary>
Module Interface_Set_Credentials
    Public Function InitializeNetshInterfaceSetCredentialsData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection, temp As MyCommandItem
        With result
            ' Five items need slots 0 to 4, hence ReDim .Item(4); when an argument is added, Count
            ' and the bound must change together.
            .Count = 5
            ReDim .Item(4)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh interface set Credentials"
            'netsh in set cont [name=]<string>  
            '                    [[user=]<string> ]
            '                    [[domain=]<string> ]
            '                    [[password=]<string> ]
            temp = New MyCommandItem
            With temp
                .Index = 0
                .DisplayName = "Interface Name"
                .Switch = "name="
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                .IsRequired = True
                .SyntaxPosition = 6
            End With
            .Item(0) = temp
            temp = New MyCommandItem
            With temp
                .Index = 1
                .DisplayName = "User"
                .Switch = "user="
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                .IsRequired = True
                .SyntaxPosition = 7
            End With
            .Item(1) = temp
            temp = New MyCommandItem
            With temp
                .Index = 2
                .DisplayName = "Domain"
                .Switch = "domain="
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                .SyntaxPosition = 8
            End With
            .Item(2) = temp
            temp = New MyCommandItem
            With temp
                .Index = 3
                .DisplayName = "Password"
                .Switch = "password="
                .InputControlType = InputControlTypeEnum.TextBox
                ' Only this item sets IsPassword; the other text boxes here leave it unset.
                .IsPassword = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                .SyntaxPosition = 9
            End With
            .Item(3) = temp
            'help
            temp = New MyCommandItem
            With temp
                .Index = 4
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 10
            End With
            .Item(4) = temp


        End With
        InitializeNetshInterfaceSetCredentialsData = result
    End Function
End Module
