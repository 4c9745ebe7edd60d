''' <summary>
''' Builds the item collection for a service description command: an optional server name, a
''' required service name, a required description and a trailing help item. Items are indexed from 0
''' through lDispIndex and get ascending syntax positions counted from the shared
''' globalNextSyntaxPosition_. That counter is lowered on each call. The array grows one slot per
''' item with ReDim Preserve, and Count is set at the end.
''' </summary>
Module ServiceController_Description

     Function InitializeServiceControllerDescriptionData() As MyCommandItemCollection
        Dim aCommand As New MyCommandItemCollection, Scratch As New MyCommandItem
        Dim lDispIndex As Integer = -1, lSyntaxPosition As Integer
        aCommand.ExtractDataOfSelectedItemOnly = False
        aCommand.IsEndOfBranch = True
        aCommand.CurrentlySelectedItemIndex = -1

        ' The shared counter is moved back by 2 and left there, so each call changes it for later
        ' readers; if it holds 10 on entry it holds 8 afterwards.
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

        ' name of service
        lSyntaxPosition = lSyntaxPosition + 1
        ' With the increment just above, the position moves by 2 here, so starting from 8 the
        ' server name sits at 9 and the service name at 11, leaving 10 unused.
        Scratch = InitializeMyCommandItem()
        lDispIndex = lDispIndex + 1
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

        ' service description
        Scratch = InitializeMyCommandItem()
        lDispIndex = lDispIndex + 1
        lSyntaxPosition = lSyntaxPosition + 1
        Scratch.Index = lDispIndex
        Scratch.DisplayName = "Service description"
        Scratch.InputControlType = InputControlTypeEnum.TextBox
        Scratch.IsRequired = True
        Scratch.AutoQuote = True
        Scratch.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Scratch.SyntaxPosition = lSyntaxPosition
        ReDim Preserve aCommand.Item(lDispIndex)
        aCommand.Item(lDispIndex) = Scratch

        ' ADD the help item
        Dim aRec As New MyCommandItem
        ' The help item is built with New rather than InitializeMyCommandItem, runs on
        ' double-click and takes the last index, 3.
        lDispIndex = lDispIndex + 1
        lSyntaxPosition = lSyntaxPosition + 1
        aRec.Index = lDispIndex
        aRec.DisplayName = "Help"
        aRec.ExecuteOnDBLClick = True
        aRec.PermanentBgColor = globalHelpItemBackgroundColoR_
        aRec.IsHelpItem = True
        aRec.SyntaxPosition = lSyntaxPosition
        ReDim Preserve aCommand.Item(lDispIndex)
        aCommand.Item(lDispIndex) = aRec

        ' Count is one past the last index, so four items give 4.
        aCommand.Count = lDispIndex + 1
        InitializeServiceControllerDescriptionData = aCommand
    End Function

End Module
