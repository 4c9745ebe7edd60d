''' <summary>
''' Builds the parameter list for showing registered servers: a domain field, a server field and a
''' Help entry, each at a fixed index. The Item array is sized once from Count, and syntax positions
''' are hard-coded as 7, 8 and 9, so the shared position counter plays no part. Neither text field
''' is marked IsRequired.
''' </summary>
Module RemoteAccess_RemoteAccess_Show_RegisteredServer
    Function InitializeNetshRemoteAccessRemoteAccessShowRegisteredServerData() As MyCommandItemCollection
        Dim MyReturnedCommandCollection As New MyCommandItemCollection
        ' Count drives the ReDim below: 3 gives slots 0 to 2, one per entry written by literal
        ' index.
        MyReturnedCommandCollection.Count = 3
        ReDim MyReturnedCommandCollection.Item(MyReturnedCommandCollection.Count - 1)
        MyReturnedCommandCollection.ExtractDataOfSelectedItemOnly = False ' This is to specify that all commands will be extracted from this listbox, regardless of which command is currently selected.
        MyReturnedCommandCollection.IsEndOfBranch = True
        MyReturnedCommandCollection.CurrentlySelectedItemIndex = -1
        MyReturnedCommandCollection.ParentName = "Netsh RemoteAccess Show RegisteredServer"

        Dim FirstCommand As New MyCommandItem
        With FirstCommand
            .Index = 0
            .DisplayName = "Domain"
            .Switch = "domain="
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
            .DisplayName = "Server"
            .Switch = "server="
            .InputControlType = InputControlTypeEnum.TextBox  ' ControlType.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With
        MyReturnedCommandCollection.Item(1) = SecondCommand

        ' Help takes the last slot, 2, and position 9, one after the server field; adding a field
        ' means moving both and raising Count.
        Dim FifthCommand As New MyCommandItem
        With FifthCommand
            .Index = 2
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 9
        End With
        MyReturnedCommandCollection.Item(2) = FifthCommand

        Return MyReturnedCommandCollection
    End Function
End Module
