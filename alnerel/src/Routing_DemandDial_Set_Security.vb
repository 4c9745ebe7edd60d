''' <summary>
''' Builds the leaf parameter list for the demand-dial "set security" command: an interface name, an
''' encryption level, enabled/disabled choices for PAP, CHAP, MSCHAPv2 and pre-shared key, the
''' secret, and a help item. Unlike the menu levels, it marks the collection as the end of a branch
''' and sets ExtractDataOfSelectedItemOnly to False. Each item gets its own syntax position, in the
''' order listed. Items are filled in the scratch variable tmpCmd, which is reassigned from
''' InitializeMyCommandItem before each one, and then stored into the next array slot.
''' </summary>
Module Routing_DemandDial_Set_Security

    Function InitializeNetshRoutingDemandDialSetSecurityData() As MyCommandItemCollection
        Dim coll As MyCommandItemCollection
        coll.ExtractDataOfSelectedItemOnly = False
        coll.IsEndOfBranch = True

        coll.CurrentlySelectedItemIndex = -1

        Dim tmpCmd As MyCommandItem

        ' ct indexes the item being added and pos holds its syntax position; both start one below
        ' their first value because they are incremented before use.
        Dim ct As Integer = -1

        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        ' pos is a local copy, so the positions handed out here are not written back to the shared
        ' counter. Entering with the counter at 5 makes it 6; the name item then gets 7,
        ' encryption 8, secret 13 and help 14.
        Dim pos As Integer = globalNextSyntaxPosition_

        tmpCmd = InitializeMyCommandItem()

        ct = ct + 1
        pos = pos + 1
        tmpCmd.Index = ct
        tmpCmd.DisplayName = "Interface name"
        tmpCmd.Switch = "name="
        ' Group index 43 is the same value used by the interface-name items in the show-interface
        ' leaf and in the IP boundary list.
        tmpCmd.SharedValuesGroupIndex = 43
        tmpCmd.InputControlType = InputControlTypeEnum.TextBox
        tmpCmd.BrowseDialogType = BrowseDialogTypeStruct.NicName
        tmpCmd.IsRequired = True
        tmpCmd.AutoQuote = True
        tmpCmd.ConcatenateTextValueToPrevText = True
        tmpCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCmd.SyntaxPosition = pos

        ReDim Preserve coll.Item(ct)
        coll.Item(ct) = tmpCmd

        tmpCmd = InitializeMyCommandItem()

        ct = ct + 1
        pos = pos + 1
        tmpCmd.Index = ct
        tmpCmd.DisplayName = "encryption"
        tmpCmd.Switch = "encryption="
        tmpCmd.InputControlType = InputControlTypeEnum.ComboBox
        ' The first call, with both arguments True, is made before any entry is added and its
        ' result is discarded. Each SetComboBoxData after it takes its index from a further call
        ' with False, False, so the four entries receive indices in listing order.
        IncrementComboIndex(True, True)

        SetComboBoxData(tmpCmd.ComboBoxItems, "None", "none", IncrementComboIndex(False, False))
        SetComboBoxData(tmpCmd.ComboBoxItems, "Optional", "opt", IncrementComboIndex(False, False))
        SetComboBoxData(tmpCmd.ComboBoxItems, "Required", "req", IncrementComboIndex(False, False))
        SetComboBoxData(tmpCmd.ComboBoxItems, "maximum", "max", IncrementComboIndex(False, False))

        tmpCmd.ConcatenateTextValueToPrevText = True
        tmpCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCmd.SyntaxPosition = pos

        ReDim Preserve coll.Item(ct)
        coll.Item(ct) = tmpCmd

        tmpCmd = InitializeMyCommandItem()


        ct = ct + 1
        pos = pos + 1
        tmpCmd.Index = ct
        tmpCmd.DisplayName = "PAP authentication"
        tmpCmd.Switch = "pap="
        tmpCmd.InputControlType = InputControlTypeEnum.ComboBox
        tmpCmd.AutoQuote = True
        ' PAP, CHAP, MSCHAPv2 and pre-shared key all take their combo items from
        ' enabledDisabledCombo_ rather than building their own list as encryption does.
        tmpCmd.ComboBoxItems = enabledDisabledCombo_
        tmpCmd.ConcatenateTextValueToPrevText = True
        tmpCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCmd.SyntaxPosition = pos

        ReDim Preserve coll.Item(ct)
        coll.Item(ct) = tmpCmd


        tmpCmd = InitializeMyCommandItem()

        ct = ct + 1
        pos = pos + 1
        tmpCmd.Index = ct
        tmpCmd.DisplayName = "CHAP authentication"
        tmpCmd.Switch = "chap="
        tmpCmd.InputControlType = InputControlTypeEnum.ComboBox
        tmpCmd.AutoQuote = True
        tmpCmd.ComboBoxItems = enabledDisabledCombo_
        tmpCmd.ConcatenateTextValueToPrevText = True
        tmpCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCmd.SyntaxPosition = pos

        ReDim Preserve coll.Item(ct)
        coll.Item(ct) = tmpCmd

        tmpCmd = InitializeMyCommandItem()

        ct = ct + 1
        pos = pos + 1
        tmpCmd.Index = ct
        tmpCmd.DisplayName = "MSCHAPv2 authentication"
        tmpCmd.Switch = "mschapv2="
        tmpCmd.InputControlType = InputControlTypeEnum.ComboBox
        tmpCmd.AutoQuote = True
        tmpCmd.ComboBoxItems = enabledDisabledCombo_
        tmpCmd.ConcatenateTextValueToPrevText = True
        tmpCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCmd.SyntaxPosition = pos

        ReDim Preserve coll.Item(ct)
        coll.Item(ct) = tmpCmd

        tmpCmd = InitializeMyCommandItem()

        ct = ct + 1
        pos = pos + 1
        tmpCmd.Index = ct
        tmpCmd.DisplayName = "pre-shared key"
        tmpCmd.Switch = "psk="
        tmpCmd.InputControlType = InputControlTypeEnum.ComboBox
        tmpCmd.AutoQuote = True
        tmpCmd.ComboBoxItems = enabledDisabledCombo_
        tmpCmd.ConcatenateTextValueToPrevText = True
        tmpCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCmd.SyntaxPosition = pos

        ReDim Preserve coll.Item(ct)
        coll.Item(ct) = tmpCmd


        tmpCmd = InitializeMyCommandItem()

        ct = ct + 1
        pos = pos + 1
        tmpCmd.Index = ct
        tmpCmd.DisplayName = "secret"
        tmpCmd.Switch = "secret="
        ' Secret is required and carries a dependency policy naming psk=, which is the pre-shared
        ' key switch of the item just above.
        tmpCmd.DependencyPolicies = "psk=^1~2"
        tmpCmd.InputControlType = InputControlTypeEnum.TextBox
        tmpCmd.IsRequired = True
        tmpCmd.AutoQuote = True
        tmpCmd.ConcatenateTextValueToPrevText = True
        tmpCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCmd.SyntaxPosition = pos

        ReDim Preserve coll.Item(ct)
        coll.Item(ct) = tmpCmd


        Dim tmpHelpCommand As MyCommandItem

        ' The help item starts from Nothing rather than InitializeMyCommandItem, so only the
        ' fields set below are given values. It uses the help background colour and the IsHelpItem
        ' flag instead of the item-group colour.
        tmpHelpCommand = Nothing

        ct = ct + 1
        pos = pos + 1
        tmpHelpCommand.Index = ct
        tmpHelpCommand.DisplayName = "Help"
        tmpHelpCommand.Switch = "?"
        tmpHelpCommand.ExecuteOnDBLClick = True
        tmpHelpCommand.PermanentBgColor = globalHelpItemBackgroundColoR_
        tmpHelpCommand.IsHelpItem = True
        tmpHelpCommand.SyntaxPosition = pos

        ReDim Preserve coll.Item(ct)
        coll.Item(ct) = tmpHelpCommand

        ' Eight items were added, so ct ends at 7 and Count is 8.
        coll.Count = ct + 1
        Return coll
    End Function

End Module
