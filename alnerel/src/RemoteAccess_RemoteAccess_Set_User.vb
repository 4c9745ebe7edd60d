''' <summary>
''' Builds the parameter list for setting a user's remote access properties: a user name, a dial-in
''' permission, a callback policy, a callback number and a Help entry. Unlike the counter-driven
''' builders, it sizes the Item array up front from Count and writes each entry at a fixed index
''' with a hard-coded syntax position from 7 to 11. It neither reads nor changes
''' globalNextSyntaxPosition_. The combo choices are written straight into each ComboBoxItems array
''' rather than through SetComboBoxData.
''' </summary>
Module RemoteAccess_RemoteAccess_Set_User
    Function InitializeNetshRemoteAccessRemoteAccessSetUserData() As MyCommandItemCollection
        Dim MyReturnedCommandCollection As New MyCommandItemCollection
        ' Count is set first and drives the ReDim, giving five slots 0 to 4; entries are written
        ' by literal index, so adding one means raising Count and moving Help's index and
        ' position.
        MyReturnedCommandCollection.Count = 5
        ReDim MyReturnedCommandCollection.Item(MyReturnedCommandCollection.Count - 1)
        MyReturnedCommandCollection.ExtractDataOfSelectedItemOnly = False ' This is to specify that all commands will be extracted from this listbox, regardless of which command is currently selected.
        MyReturnedCommandCollection.IsEndOfBranch = True
        MyReturnedCommandCollection.CurrentlySelectedItemIndex = -1
        MyReturnedCommandCollection.ParentName = "Netsh RemoteAccess Set User"

        Dim FirstCommand As New MyCommandItem
        With FirstCommand
            ' Index must equal the slot the entry is stored in; nothing here derives it, so the
            ' two are kept equal by hand.
            .Index = 0
            .DisplayName = "Name"
            .Switch = "name="
            .InputControlType = InputControlTypeEnum.TextBox  ' ControlType.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Positions rise by one per entry, from 7 for the name to 11 for Help, directly after
            ' the parent menu's 6.
            .SyntaxPosition = 7
        End With
        MyReturnedCommandCollection.Item(0) = FirstCommand

        Dim SecondCommand As New MyCommandItem
        With SecondCommand
            .Index = 1
            .DisplayName = "Dial In"
            .Switch = "dialin="
            .InputControlType = InputControlTypeEnum.TextAndComboBox  ' ControlType.ComboBox
            .AutoQuote = True
            ' Count is set before the ReDim that sizes the choice array from it: 3 gives slots 0
            ' to 2, each filled by literal index below.
            .ComboBoxItems.Count = 3
            ReDim .ComboBoxItems.Item(.ComboBoxItems.Count - 1)
            .ComboBoxItems.Item(0).DisplayName = "Allow the user to dial in"
            .ComboBoxItems.Item(0).Switch = "permit"
            .ComboBoxItems.Item(1).DisplayName = "Do not allow the user to dial in"
            .ComboBoxItems.Item(1).Switch = "deny"
            .ComboBoxItems.Item(2).DisplayName = "Use remote access policies to determine dialin"
            .ComboBoxItems.Item(2).Switch = "policy"
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With
        MyReturnedCommandCollection.Item(1) = SecondCommand

        Dim ThirdCommand As New MyCommandItem
        With ThirdCommand
            .Index = 2
            .DisplayName = "Call Back Policy"
            .Switch = "cbpolicy="
            .InputControlType = InputControlTypeEnum.TextAndComboBox  ' ControlType.ComboBox
            .AutoQuote = True
            .IsRequired = True
            ' Same sizing pattern as the dial-in choices: Count 3, then slots 0 to 2.
            .ComboBoxItems.Count = 3
            ReDim .ComboBoxItems.Item(.ComboBoxItems.Count - 1)
            .ComboBoxItems.Item(0).DisplayName = "Callback is not allowed for the user"
            .ComboBoxItems.Item(0).Switch = "none"
            .ComboBoxItems.Item(1).DisplayName = "User can specify callback number at call time"
            .ComboBoxItems.Item(1).Switch = "caller"
            .ComboBoxItems.Item(2).DisplayName = "Always call the user at the callback number"
            .ComboBoxItems.Item(2).Switch = "admin"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With
        MyReturnedCommandCollection.Item(2) = ThirdCommand

        Dim FourthCommand As New MyCommandItem
        With FourthCommand
            .Index = 3
            .DisplayName = "Call Back Number"
            .Switch = "cbnumber="
            .InputControlType = InputControlTypeEnum.TextBox  ' ControlType.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' The callback number is the only data field in this list not marked IsRequired.
            .SyntaxPosition = 10
        End With
        MyReturnedCommandCollection.Item(3) = FourthCommand

        Dim FifthCommand As New MyCommandItem
        With FifthCommand
            .Index = 4
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Help takes position 11, the last of the fixed run, and slot 4, which is Count - 1.
            .SyntaxPosition = 11
        End With
        MyReturnedCommandCollection.Item(4) = FifthCommand

        Return MyReturnedCommandCollection
    End Function
End Module
