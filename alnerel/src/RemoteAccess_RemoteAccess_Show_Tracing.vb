''' <summary>
''' Builds the parameter list for showing tracing settings: one component text field and a Help
''' entry at fixed indices 0 and 1, in an array sized from Count. Syntax positions are hard-coded
''' rather than taken from the shared counter.
''' </summary>
Module RemoteAccess_RemoteAccess_Show_Tracing
    Function InitializeNetshRemoteAccessRemoteAccessShowTracingData() As MyCommandItemCollection
        Dim MyReturnedCommandCollection As New MyCommandItemCollection
        ' Two entries, so the ReDim creates slots 0 and 1.
        MyReturnedCommandCollection.Count = 2
        ReDim MyReturnedCommandCollection.Item(MyReturnedCommandCollection.Count - 1)
        MyReturnedCommandCollection.ExtractDataOfSelectedItemOnly = False ' This is to specify that all commands will be extracted from this listbox, regardless of which command is currently selected.
        MyReturnedCommandCollection.IsEndOfBranch = True
        MyReturnedCommandCollection.CurrentlySelectedItemIndex = -1
        MyReturnedCommandCollection.ParentName = "Netsh RemoteAccess Show Tracing"

        ' The component field is a free TextBox with AutoQuote set and no IsRequired flag.
        Dim FirstCommand As New MyCommandItem
        With FirstCommand
            .Index = 0
            .DisplayName = "Component"
            .Switch = "component="
            .InputControlType = InputControlTypeEnum.TextBox  ' ControlType.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        MyReturnedCommandCollection.Item(0) = FirstCommand

        Dim FifthCommand As New MyCommandItem
        With FifthCommand
            .Index = 1
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 9
        End With
        MyReturnedCommandCollection.Item(1) = FifthCommand

        Return MyReturnedCommandCollection
    End Function
End Module
