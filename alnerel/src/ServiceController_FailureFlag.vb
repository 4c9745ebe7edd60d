''' <summary>
''' Builds the item collection for a service failure-flag command: a server name, a required service
''' name, a required flag chosen from a text-and-combo input, and a help item. Like the sibling
''' modules, each call lowers the shared globalNextSyntaxPosition_ by 2. Items are indexed from 0
''' and get ascending syntax positions, with one position skipped before the service name.
''' </summary>
Module ServiceController_FailureFlag

     Function InitializeServiceControllerFailureFlagData() As MyCommandItemCollection
        Dim aCommand As New MyCommandItemCollection, Scratch As New MyCommandItem
        Dim lDispIndex As Integer = -1, lSyntaxPosition As Integer
        aCommand.ExtractDataOfSelectedItemOnly = False
        aCommand.IsEndOfBranch = True
        aCommand.CurrentlySelectedItemIndex = -1

        ' With 10 on entry, the global drops to 8, and the four items get positions 9, 11, 12 and
        ' 13.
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

        ' flag
        Scratch = InitializeMyCommandItem()
        lDispIndex = lDispIndex + 1
        lSyntaxPosition = lSyntaxPosition + 1
        Scratch.Index = lDispIndex
        Scratch.DisplayName = "flag"
        Scratch.InputControlType = InputControlTypeEnum.TextAndComboBox
        Scratch.IsRequired = True
        Scratch.AutoQuote = True
        ' Resetting the combo counter first makes "no action" the first entry, shown as that text
        ' and carrying the value "0". Each further choice needs its own IncrementComboIndex(False,
        ' False) call.
        IncrementComboIndex(True, True)  ' initialize
        SetComboBoxData(Scratch.ComboBoxItems, "no action", "0", IncrementComboIndex(False, False)) ' ONE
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
        ReDim Preserve aCommand.Item(lDispIndex)
        aCommand.Item(lDispIndex) = aRec

        ' Count is kept in step with the array by hand, not by ReDim, so any added item must also
        ' advance lDispIndex; here four items give 4.
        aCommand.Count = lDispIndex + 1
        InitializeServiceControllerFailureFlagData = aCommand
    End Function

End Module
