''' <summary>
''' Builds a one-field parameter list for a port: a required, auto-quoted text box. Its syntax
''' position is one past the shared globalNextSyntaxPosition_, which this function reads but never
''' changes. The field is appended with a running index and ReDim Preserve, and Count is then taken
''' from that index.
''' </summary>
Friend Module Initialize_NTDSUtility_SSL_Port_Data

    Friend Function InitializeNTDSUtilitySSLPortData() As MyCommandItemCollection

        Dim MyReturnedCommandCollection As New MyCommandItemCollection

        MyReturnedCommandCollection.ExtractDataOfSelectedItemOnly = False
        MyReturnedCommandCollection.IsEndOfBranch = True
        MyReturnedCommandCollection.CurrentlySelectedItemIndex = -1
        Dim MyCommand As New MyCommandItem

        Dim itemIndex As Integer = -1
        Dim itemSyntaxPosition As Integer = globalNextSyntaxPosition_

        ' port
        MyCommand = Functions.InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        ' Incrementing before use means a counter value of g puts the Port field at g + 1, and
        ' Count ends at 1.
        itemSyntaxPosition = itemSyntaxPosition + 1

        MyCommand.Index = itemIndex
        MyCommand.DisplayName = "Port"
        MyCommand.InputControlType = InputControlTypeEnum.TextBox  ' for textbox
        MyCommand.IsRequired = True
        MyCommand.AutoQuote = True
        MyCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommand.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve MyReturnedCommandCollection.Item(itemIndex)
        MyReturnedCommandCollection.Item(itemIndex) = MyCommand

        MyReturnedCommandCollection.Count = itemIndex + 1

        Return MyReturnedCommandCollection

    End Function

End Module
