''' <summary>
''' Builds the item collection for a service failure-settings command. Server name and service name
''' come first, with no switch text, followed by reset=, reboot=, command= and actions= switch items
''' and a closing help item. As in the description module, each call lowers the shared
''' globalNextSyntaxPosition_ by 2. Items are numbered from 0, and syntax positions advance one per
''' item, with an extra step before the service name. Only service name, reset and actions are
''' marked required.
''' </summary>
Module ServiceController_Failure

     Function InitializeServiceControllerFailureData() As MyCommandItemCollection
        Dim aCommand As New MyCommandItemCollection, Scratch As New MyCommandItem
        Dim lDispIndex As Integer = -1, lSyntaxPosition As Integer
        aCommand.ExtractDataOfSelectedItemOnly = False
        aCommand.IsEndOfBranch = True
        aCommand.CurrentlySelectedItemIndex = -1

        ' Starting from 10, this leaves the global at 8. The seven items then get positions 9, 11,
        ' 12, 13, 14, 15 and 16, in the order they are added.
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
        ' Because of the extra increment above, one position is skipped between the server name
        ' and the service name.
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

        ' reset failure count after length of time (seconds)
        Scratch = InitializeMyCommandItem()
        lDispIndex = lDispIndex + 1
        lSyntaxPosition = lSyntaxPosition + 1
        Scratch.Index = lDispIndex
        Scratch.DisplayName = "reset failure count after length of time (seconds)"
        Scratch.Switch = "reset="
        Scratch.InputControlType = InputControlTypeEnum.TextAndComboBox
        Scratch.IsRequired = True
        Scratch.AutoQuote = True
        ' The combo counter is reset before this item's list is filled, so the single "infinite"
        ' entry takes the first slot from IncrementComboIndex(False, False). Adding entries means
        ' one more such call per entry, in display order.
        IncrementComboIndex(True, True)  ' initialize
        SetComboBoxData(Scratch.ComboBoxItems, "infinite", "infinite", IncrementComboIndex(False, False)) ' ONE
        Scratch.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Scratch.SyntaxPosition = lSyntaxPosition
        ReDim Preserve aCommand.Item(lDispIndex)
        aCommand.Item(lDispIndex) = Scratch

        ' reboot message
        Scratch = InitializeMyCommandItem()
        ' The reboot message and the command line are optional; unlike reset and actions, they are
        ' not marked required.
        lDispIndex = lDispIndex + 1
        lSyntaxPosition = lSyntaxPosition + 1
        Scratch.Index = lDispIndex
        Scratch.DisplayName = "Message displayed before rebooting on failure"
        Scratch.Switch = "reboot="
        Scratch.InputControlType = InputControlTypeEnum.TextBox
        Scratch.AutoQuote = True
        Scratch.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Scratch.SyntaxPosition = lSyntaxPosition
        ReDim Preserve aCommand.Item(lDispIndex)
        aCommand.Item(lDispIndex) = Scratch

        ' command on failure
        Scratch = InitializeMyCommandItem()
        lDispIndex = lDispIndex + 1
        lSyntaxPosition = lSyntaxPosition + 1
        Scratch.Index = lDispIndex
        Scratch.DisplayName = "Command line to be run on failure"
        Scratch.Switch = "command="
        Scratch.InputControlType = InputControlTypeEnum.TextBox
        Scratch.AutoQuote = True
        Scratch.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Scratch.SyntaxPosition = lSyntaxPosition
        ReDim Preserve aCommand.Item(lDispIndex)
        aCommand.Item(lDispIndex) = Scratch

        ' actions
        Scratch = InitializeMyCommandItem()
        lDispIndex = lDispIndex + 1
        lSyntaxPosition = lSyntaxPosition + 1
        Scratch.Index = lDispIndex
        Scratch.DisplayName = "Failure actions and their delay times (milliseconds)"
        Scratch.Switch = "actions="
        ' Only this item carries a dependency policy, and its text begins with the reset= switch
        ' of the item above, so renaming that switch means checking this string as well.
        Scratch.DependencyPolicies = "reset=^0~24"
        Scratch.InputControlType = InputControlTypeEnum.TextBox
        Scratch.IsRequired = True
        Scratch.AutoQuote = True
        Scratch.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Scratch.SyntaxPosition = lSyntaxPosition
        ReDim Preserve aCommand.Item(lDispIndex)
        aCommand.Item(lDispIndex) = Scratch

        ' ADD the help item
        Dim aRec As New MyCommandItem
        ' The help item is constructed directly with New instead of InitializeMyCommandItem and is
        ' flagged to run on double-click.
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

        ' Seven items leave lDispIndex at 6, so Count becomes 7.
        aCommand.Count = lDispIndex + 1
        InitializeServiceControllerFailureData = aCommand
    End Function

End Module
