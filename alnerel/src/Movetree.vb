''' <summary>
''' Describes the nine switches of a subtree move command as a fixed collection. It holds an
''' operation picker, four required and automatically quoted server and distinguished name fields,
''' credentials, a verbose flag and help. Every entry's value is extracted, nothing starts selected,
''' and the collection ends its branch. Count 9 must match the ReDim bound 8 plus one, and Index and
''' SyntaxPosition (3 to 11) follow array order.
''' </summary>
Friend Module Movetree
    Function InitializeMovetreeData() As MyCommandItemCollection
        Dim MyCommandItemCollection As MyCommandItemCollection

        MyCommandItemCollection.Count = 9
        ReDim MyCommandItemCollection.Item(8)
        MyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollection.IsEndOfBranch = True 'this is the last command item in that command chain
        MyCommandItemCollection.CurrentlySelectedItemIndex = -1  'no subcommand has been selected yet

        '/Start,                         "Performs the setup part of the move tag."
        '/StartNoCheck,            "Performs the setup part of the move tag without doing the security check."
        '/Continue,                   "Performs the move tag."
        '/check                         "Performs security check only."


        With MyCommandItemCollection.Item(0)
            ' The operation entry has no switch of its own; each of its four choices carries the
            ' whole flag, such as /start. The entry is also flagged to colour its text value like
            ' a switch, and it is marked required.
            .Index = 0
            .DisplayName = "Operation"
            ' The ReDim to bound 3 and the Count of 4 must agree, giving choice indices 0 to 3.
            ReDim .ComboBoxItems.Item(3)
            .ComboBoxItems.Count = 4
            With .ComboBoxItems.Item(0)
                .DisplayName = "Start"
                .Switch = "/start"
            End With
            With .ComboBoxItems.Item(1)
                .DisplayName = "StartWithoutChecking"
                .Switch = "/startnocheck"
            End With
            With .ComboBoxItems.Item(2)
                .DisplayName = "Continue"
                .Switch = "/continue"
            End With
            With .ComboBoxItems.Item(3)
                .DisplayName = "Check"
                .Switch = "/check"
            End With
            .ForceTextValueColorToSwitchColor = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .IsRequired = True
            ' The operation picker uses the third colour group. The server and name fields use the
            ' first group, and the credentials and verbose flag use the second.
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 3
        End With
        With MyCommandItemCollection.Item(1)
            .Index = 1
            .DisplayName = "Source Server FQ Primary DNS Name"
            .Switch = "/s"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Entries 1 to 4 are all required and set to AutoQuote, so the host names and
            ' distinguished names, which can contain spaces or commas, are marked for automatic
            ' quoting.
            .AutoQuote = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With
        With MyCommandItemCollection.Item(2)
            .Index = 2
            .DisplayName = "Destination Server FQ Primary DNS Name"
            .Switch = "/d"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 5
        End With
        With MyCommandItemCollection.Item(3)
            .Index = 3
            .DisplayName = "Source Subtree Root DN"
            .Switch = "/sdn"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Like the destination DN below, the source DN is marked required.
            .AutoQuote = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6
        End With
        With MyCommandItemCollection.Item(4)
            .Index = 4
            .DisplayName = "Destination Subtree Root DN"
            .Switch = "/ddn"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        With MyCommandItemCollection.Item(5)
            .Index = 5
            .DisplayName = "Domain\Username"
            .Switch = "/u"
            ' The account entry offers a user picker for its value. Its partner on the next entry
            ' is flagged IsPassword.
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 8
        End With
        With MyCommandItemCollection.Item(6)
            .Index = 6
            .DisplayName = "Password"
            .Switch = "/p"
            .IsPassword = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 9
        End With
        With MyCommandItemCollection.Item(7)
            .Index = 7
            .DisplayName = "Verbose"
            .Switch = "/verbose"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 10
        End With

        ' Help sits last, has no input control, runs on double click, and uses the help colour
        ' rather than a group colour.
        With MyCommandItemCollection.Item(8)
            .Index = 8
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 11
        End With

        Return MyCommandItemCollection
    End Function
End Module
