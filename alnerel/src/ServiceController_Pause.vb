''' <summary>
''' Builds the input entries for a service controller command that takes an optional server name and
''' a required service name, plus a help entry that runs on double click. Syntax positions come from
''' the shared globalNextSyntaxPosition_ counter, and display indexes run from 0 and match the array
''' slots.
''' </summary>
Module ServiceController_Pause

     Function InitializeServiceControllerPauseData() As MyCommandItemCollection
        Dim aCommand As New MyCommandItemCollection, Scratch As New MyCommandItem
        Dim lDispIndex As Integer = -1, lSyntaxPosition As Integer
        aCommand.ExtractDataOfSelectedItemOnly = False
        aCommand.IsEndOfBranch = True
        ' -1 marks that no entry is selected when the collection is first shown.
        aCommand.CurrentlySelectedItemIndex = -1

        ' The shared counter drops by 2 on each call and is not restored here.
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
        ' The server name takes the group 2 colour, while the service name below takes group 1, so
        ' the two fields are coloured differently.
        Scratch.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        Scratch.SyntaxPosition = lSyntaxPosition
        ReDim Preserve aCommand.Item(lDispIndex)
        aCommand.Item(lDispIndex) = Scratch

        ' name of service
        lSyntaxPosition = lSyntaxPosition + 1
        Scratch = InitializeMyCommandItem()
        lDispIndex = lDispIndex + 1
        ' Because of the extra increment above, the service name lands two positions after the
        ' server name, for example 9 and then 11.
        lSyntaxPosition = lSyntaxPosition + 1
        Scratch.Index = lDispIndex
        Scratch.DisplayName = "service name"
        Scratch.SharedValuesGroupIndex = 58
        Scratch.InputControlType = InputControlTypeEnum.TextBox
        Scratch.IsRequired = True
        Scratch.AutoQuote = True
        Scratch.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Scratch.SyntaxPosition = lSyntaxPosition
        ReDim Preserve aCommand.Item(lDispIndex)
        aCommand.Item(lDispIndex) = Scratch

        ' ADD the help item
        Dim aRec As New MyCommandItem
        lDispIndex = lDispIndex + 1
        lSyntaxPosition = lSyntaxPosition + 1
        aRec.Index = lDispIndex
        aRec.DisplayName = "Help"
        aRec.ExecuteOnDBLClick = True
        aRec.PermanentBgColor = globalHelpItemBackgroundColoR_
        aRec.IsHelpItem = True
        aRec.SyntaxPosition = lSyntaxPosition
        ' The help entry goes into the last slot, index 2, one syntax position past the service
        ' name.
        ReDim Preserve aCommand.Item(lDispIndex)
        aCommand.Item(lDispIndex) = aRec

        ' Three entries, so Count is 3.
        aCommand.Count = lDispIndex + 1
        InitializeServiceControllerPauseData = aCommand
    End Function

End Module
