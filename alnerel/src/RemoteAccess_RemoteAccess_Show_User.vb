''' <summary>
''' Builds the parameter list for showing users: a name field, a mode choice between permitted users
''' only and all users, and a Help entry. It sizes Item from Count and writes each entry at a
''' literal index with hard-coded positions 7 to 9, independent of globalNextSyntaxPosition_. The
''' mode choices are written directly into ComboBoxItems rather than through SetComboBoxData.
''' </summary>
Module RemoteAccess_RemoteAccess_Show_User
    Function InitializeNetshRemoteAccessRemoteAccessShowUserData() As MyCommandItemCollection
        Dim MyReturnedCommandCollection As New MyCommandItemCollection
        ' Count of 3 sizes Item to slots 0 to 2 through the ReDim below.
        MyReturnedCommandCollection.Count = 3
        ReDim MyReturnedCommandCollection.Item(MyReturnedCommandCollection.Count - 1)
        MyReturnedCommandCollection.ExtractDataOfSelectedItemOnly = False ' This is to specify that all commands will be extracted from this listbox, regardless of which command is currently selected.
        MyReturnedCommandCollection.IsEndOfBranch = True
        MyReturnedCommandCollection.CurrentlySelectedItemIndex = -1
        MyReturnedCommandCollection.ParentName = "Netsh RemoteAccess Show User"

        Dim FirstCommand As New MyCommandItem
        With FirstCommand
            .Index = 0
            .DisplayName = "Name"
            .Switch = "name="
            .InputControlType = InputControlTypeEnum.TextBox  ' ControlType.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        MyReturnedCommandCollection.Item(0) = FirstCommand

        Dim SecondCommand As New MyCommandItem
        With SecondCommand
            .Index = 1
            .DisplayName = "Mode"
            .Switch = "mode="
            .InputControlType = InputControlTypeEnum.TextAndComboBox  ' ControlType.ComboBox
            .AutoQuote = True
            ' Count 2 sizes the choice array to slots 0 and 1, which are filled by literal index.
            .ComboBoxItems.Count = 2
            ReDim .ComboBoxItems.Item(.ComboBoxItems.Count - 1)
            .ComboBoxItems.Item(0).DisplayName = "Show Only Users Permitted to DailIn"
            .ComboBoxItems.Item(0).Switch = "permit"
            .ComboBoxItems.Item(1).DisplayName = "Show all Users"
            .ComboBoxItems.Item(1).Switch = "report"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With
        MyReturnedCommandCollection.Item(1) = SecondCommand

        Dim FifthCommand As New MyCommandItem
        With FifthCommand
            .Index = 2
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 9
        End With
        ' Help sits in the last slot, 2, matching Count - 1, at position 9 after the mode field's
        ' 8.
        MyReturnedCommandCollection.Item(2) = FifthCommand

        Return MyReturnedCommandCollection
    End Function
End Module
