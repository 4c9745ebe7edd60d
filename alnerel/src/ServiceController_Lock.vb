''' <summary>
''' Builds the item collection for a service lock command, which holds only a server name item and
''' no help item.
''' </summary>
Module ServiceController_Lock

     Function InitializeServiceControllerLockData() As MyCommandItemCollection
        Dim aCommand As New MyCommandItemCollection, Scratch As New MyCommandItem
        Dim lDispIndex As Integer = -1, lSyntaxPosition As Integer
        aCommand.ExtractDataOfSelectedItemOnly = False
        aCommand.IsEndOfBranch = True
        aCommand.CurrentlySelectedItemIndex = -1

        ' The shared counter is still lowered by 2 even though only one position is used, so with
        ' 10 on entry the server name gets 9 and the global stays at 8.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ - 2

        lSyntaxPosition = globalNextSyntaxPosition_

        ' servername
        Scratch = InitializeMyCommandItem()
        lDispIndex = lDispIndex + 1
        lSyntaxPosition = lSyntaxPosition + 1
        Scratch.Index = lDispIndex
        Scratch.DisplayName = "Server Name"
        Scratch.SharedValuesGroupIndex = 57
        Scratch.InputControlType = InputControlTypeEnum.TextBox
        Scratch.AutoQuote = True
        Scratch.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        Scratch.SyntaxPosition = lSyntaxPosition
        ReDim Preserve aCommand.Item(lDispIndex)
        aCommand.Item(lDispIndex) = Scratch

        aCommand.Count = lDispIndex + 1
        InitializeServiceControllerLockData = aCommand
    End Function

End Module
