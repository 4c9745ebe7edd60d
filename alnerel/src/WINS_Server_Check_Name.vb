''' <summary>
''' Builds the leaf form for checking name records against WINS servers: four text fields and a
''' checkbox, then a help entry. The names come either from a file or from a typed list, and the
''' servers the same way. Each pair is linked through ExclusiveList, so the two alternatives point
''' at each other. Every text field sets ConcatenateTextValueToPrevText and AutoQuote, and
''' SyntaxPosition climbs by one per item from 6 to 11 in list order.
''' </summary>
Module WINS_Server_Check_Name
    Public Function InitializeNetshWINSServerCheckNameData() As MyCommandItemCollection
        Dim NetshWINSServerCheckNameCollection As New MyCommandItemCollection
        With NetshWINSServerCheckNameCollection
            '
            ' Allocate space for the command to be executed
            '
            .Count = 6
            .Item = New MyCommandItem(5) {}
            ' Leaf pages clear this flag, which the menus set, and pair that with IsEndOfBranch.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Check Name"
            '
            ' Name file item
            '
            With .Item(0)
                .Index = 0
                .DisplayName = "Name File"
                .Switch = "namefile="
                ' Names the Name List switch, and Name List names this one back; both are marked
                ' IsRequired.
                .ExclusiveList = "namelist=-"
                .InputControlType = InputControlTypeEnum.TextBox
                ' Only the file fields get a browse dialog; the list fields are typed by hand.
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                .IsRequired = True
                .SyntaxPosition = 6
            End With
            '
            ' Name List item
            '
            With .Item(1)
                .Index = 1
                .DisplayName = "Name List"
                .Switch = "namelist="
                .ExclusiveList = "namefile=-"
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                .IsRequired = True
                .SyntaxPosition = 7
            End With
            '
            ' Server file item
            '
            With .Item(2)
                .Index = 2
                .DisplayName = "Server File"
                .Switch = "serverfile="
                ' This is the same pairing as the name fields: Server File and Server List name
                ' each other's switch.
                .ExclusiveList = "serverlist=-"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                .IsRequired = True
                .SyntaxPosition = 8
            End With
            '
            ' Server list item
            '
            With .Item(3)
                .Index = 3
                .DisplayName = "Server List"
                .Switch = "serverlist="
                .ExclusiveList = "serverfile=-"
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                .IsRequired = True
                .SyntaxPosition = 9
            End With
            '
            ' Include partners item
            '
            With .Item(4)
                .Index = 4
                .DisplayName = "Include Partner"
                ' The switch text already carries its value 'y'. Unlike the text fields, it sets
                ' none of ConcatenateTextValueToPrevText, AutoQuote or IsRequired.
                .Switch = "Inclpartner=y"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 10
            End With
            '
            ' Help item
            '
            With .Item(5)
                .Index = 5
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 11
            End With
        End With
        Return NetshWINSServerCheckNameCollection
    End Function ' InitializeNetshWINSServerCheckNameData
End Module ' WINS_Server_Check_Name
