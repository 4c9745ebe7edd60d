''' <summary>
''' Builds the list of items a command-builder screen uses for the command whose help switch is
''' /help:latency, returned as one MyCommandItemCollection. The layout matches the kcc list with two
''' changes: a Verbose check box sits fifth, before the home server item, and there is no /async
''' item. Items are created by InitializeMyCommandItem, numbered by yIndex and ySalt, and added one
''' at a time by growing the array with ReDim Preserve. The help item goes last, and Count is set to
''' 10 only after it is stored.
''' </summary>
Module RepAdmin_Latency
    Function InitializeRepAdminLatencyData() As MyCommandItemCollection
        ' Important: Sequence of the items in this function's arry should match the syntax order of this command.
        Dim yCollection As New MyCommandItemCollection
        ' Data is taken from every item rather than only the selected one. No item is selected at
        ' the start (-1).
        yCollection.ExtractDataOfSelectedItemOnly = False
        yCollection.IsEndOfBranch = True
        yCollection.CurrentlySelectedItemIndex = -1
        Dim yItem As New MyCommandItem
        Dim yIndex As Int32 = -1
        Dim yHelpItem As MyCommandItem
        ' With base B, the regular items get SyntaxPosition B+1 to B+9 in array order. The help
        ' item reuses B.
        Dim ySalt As Int32 = globalNextSyntaxPosition_

        ' First Item in the collection
        yItem = InitializeMyCommandItem()
        ' Both counters advance together, so Index 0 goes with position B+1, Index 1 with B+2, and
        ' so on.
        yIndex = yIndex + 1 : ySalt = ySalt + 1
        yItem.Index = yIndex
        yItem.DisplayName = "DSA_List"
        yItem.InputControlType = InputControlTypeEnum.ComboBox
        yItem.AutoQuote = True
        ' The shared combo counter must be reset before the entries below are added. Without the
        ' reset, their indexes would continue from the last combo built anywhere.
        IncrementComboIndex(True, True) ' Dummy to initialize the count back to -1
        ' The twelve entries get consecutive indexes in listing order. Their stored values, not
        ' the display text, are what the policy strings below refer to.
        SetComboBoxData(yItem.ComboBoxItems, "All DSAs in the enterprise/forest/configuration set", "*", IncrementComboIndex(False, False))
        SetComboBoxData(yItem.ComboBoxItems, "All DSAs in site", "site:", IncrementComboIndex(False, False))
        SetComboBoxData(yItem.ComboBoxItems, "All GCs in the enterprise", "gc:", IncrementComboIndex(False, False))
        SetComboBoxData(yItem.ComboBoxItems, "All DSAs hosting NC", "nc:", IncrementComboIndex(False, False))
        SetComboBoxData(yItem.ComboBoxItems, "All DSAs hosting a partial copy of NC", "pnc:", IncrementComboIndex(False, False))
        SetComboBoxData(yItem.ComboBoxItems, "All DSAs hosting a master copy of NC", "mnc:", IncrementComboIndex(False, False))
        SetComboBoxData(yItem.ComboBoxItems, "FSMO PDC", "fsmo_pdc:", IncrementComboIndex(False, False))
        SetComboBoxData(yItem.ComboBoxItems, "FSMO DNM", "fsmo_dnm:", IncrementComboIndex(False, False))
        SetComboBoxData(yItem.ComboBoxItems, "FSMO Schema", "fsmo_schema:", IncrementComboIndex(False, False))
        SetComboBoxData(yItem.ComboBoxItems, "FSMO RID", "fsmo_rid:", IncrementComboIndex(False, False))
        SetComboBoxData(yItem.ComboBoxItems, "FSMO IM", "fsmo_im:", IncrementComboIndex(False, False))
        SetComboBoxData(yItem.ComboBoxItems, "FSMO ISTG", "fsmo_istg:", IncrementComboIndex(False, False))
        yItem.ForceTextValueColorToSwitchColor = True
        yItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        yItem.SyntaxPosition = ySalt
        ' The array grows by exactly one slot per item while earlier slots are kept. The array's
        ' length therefore stays equal to yIndex+1 until Count is set.
        ReDim Preserve yCollection.Item(yIndex)
        yCollection.Item(yIndex) = yItem

        ' Second Item in the collection
        yItem = InitializeMyCommandItem()
        yIndex = yIndex + 1 : ySalt = ySalt + 1
        yItem.Index = yIndex
        yItem.DisplayName = "Site name"
        ' This text box depends on the "site:" combo value and is required.
        yItem.DependencyPolicies = "site:^1~2"
        yItem.InputControlType = InputControlTypeEnum.TextBox
        yItem.AutoQuote = True
        yItem.IsRequired = True
        yItem.ConcatenateTextValueToPrevText = True
        yItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        yItem.SyntaxPosition = ySalt
        ReDim Preserve yCollection.Item(yIndex)
        yCollection.Item(yIndex) = yItem

        ' Third Item in the collection
        yItem = InitializeMyCommandItem()
        yIndex = yIndex + 1 : ySalt = ySalt + 1
        yItem.Index = yIndex
        yItem.DisplayName = "NC"
        ' The comma-separated policy ties this required box to the nc:, pnc: and mnc: values.
        yItem.DependencyPolicies = "nc:^1~2,pnc:^1~2,mnc:^1~2"
        yItem.InputControlType = InputControlTypeEnum.TextBox
        yItem.AutoQuote = True
        yItem.IsRequired = True
        yItem.ConcatenateTextValueToPrevText = True
        yItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        yItem.SyntaxPosition = ySalt
        ReDim Preserve yCollection.Item(yIndex)
        yCollection.Item(yIndex) = yItem

        ' Fourth Item in the collection
        yItem = InitializeMyCommandItem()
        yIndex = yIndex + 1 : ySalt = ySalt + 1
        yItem.Index = yIndex
        yItem.DisplayName = "FSMO DN/RDN"
        ' This box is optional (IsRequired is not set), and its policy lists four of the FSMO
        ' values.
        yItem.DependencyPolicies = "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2"
        yItem.InputControlType = InputControlTypeEnum.TextBox
        yItem.AutoQuote = True
        yItem.ConcatenateTextValueToPrevText = True
        yItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        yItem.SyntaxPosition = ySalt
        ReDim Preserve yCollection.Item(yIndex)
        yCollection.Item(yIndex) = yItem

        ' Fifth Item in the collection (Verbose)
        yItem = InitializeMyCommandItem()
        yIndex = yIndex + 1 : ySalt = ySalt + 1
        yItem.Index = yIndex
        ' This item is new compared with the kcc list. Because it is inserted here, the home
        ' server, credential and retry items each sit one position later than their kcc
        ' counterparts would if /async were absent.
        yItem.DisplayName = "Verbose"
        yItem.Switch = "/verbose"
        yItem.InputControlType = InputControlTypeEnum.CheckBox
        yItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        yItem.SyntaxPosition = ySalt
        ReDim Preserve yCollection.Item(yIndex)
        yCollection.Item(yIndex) = yItem

        ' Sixth Item in the collection
        yItem = InitializeMyCommandItem()
        yIndex = yIndex + 1 : ySalt = ySalt + 1
        yItem.Index = yIndex
        yItem.DisplayName = "Home server DNS name"
        ' Text box switches here end in ':' and are followed by a typed value. The check box
        ' switches have no colon.
        yItem.Switch = "/homeserver:"
        yItem.InputControlType = InputControlTypeEnum.TextBox
        yItem.ConcatenateTextValueToPrevText = True
        yItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        yItem.SyntaxPosition = ySalt
        ReDim Preserve yCollection.Item(yIndex)
        yCollection.Item(yIndex) = yItem

        ' Seventh Item in the collection (Privillaged credential needed for some connecting to some DSAs
        yItem = InitializeMyCommandItem()
        yIndex = yIndex + 1 : ySalt = ySalt + 1
        yItem.Index = yIndex
        yItem.DisplayName = "Domain\User"
        yItem.Switch = "/u:"
        yItem.AutoQuote = True
        ' Group 5 matches the /u: item in the kcc list. Groups 6 and 74 likewise match there.
        yItem.SharedValuesGroupIndex = 5
        yItem.ConcatenateTextValueToPrevText = True
        yItem.InputControlType = InputControlTypeEnum.TextBox
        yItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        yItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        yItem.SyntaxPosition = ySalt
        ReDim Preserve yCollection.Item(yIndex)
        yCollection.Item(yIndex) = yItem

        ' Eighth Item in the collection (User's password
        yItem = InitializeMyCommandItem()
        yIndex = yIndex + 1 : ySalt = ySalt + 1
        yItem.Index = yIndex
        yItem.DisplayName = "User's password"
        ' The password is tied to the "/u:" switch rather than to a combo value. It is marked
        ' IsRequired and IsPassword.
        yItem.DependencyPolicies = "/u:^1~2"
        yItem.Switch = "/pw:"
        yItem.SharedValuesGroupIndex = 6
        yItem.IsRequired = True
        yItem.ConcatenateTextValueToPrevText = True
        yItem.InputControlType = InputControlTypeEnum.TextBox
        yItem.IsPassword = True
        yItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        yItem.SyntaxPosition = ySalt
        ReDim Preserve yCollection.Item(yIndex)
        yCollection.Item(yIndex) = yItem

        ' Ninth Item in the collection (Retry failed DC binding)
        yItem = InitializeMyCommandItem()
        yIndex = yIndex + 1 : ySalt = ySalt + 1
        yItem.Index = yIndex
        yItem.DisplayName = "Retry failed DC binding"
        yItem.Switch = "/retry"
        yItem.InputControlType = InputControlTypeEnum.CheckBox
        ' Group 74 is used for /retry in both command modules.
        yItem.SharedValuesGroupIndex = 74
        yItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        yItem.SyntaxPosition = ySalt
        ReDim Preserve yCollection.Item(yIndex)
        yCollection.Item(yIndex) = yItem

        ' Tenth item in the collection (help). No syntax here, because help is automatically rendered at runtime in all commands (and are named /help:<this command's syntax>)
        yHelpItem = Nothing
        ' yIndex reaches 9 for the help item. ySalt becomes B+10 but is not used.
        yIndex = yIndex + 1 : ySalt = ySalt + 1
        yHelpItem.Index = yIndex
        yHelpItem.DisplayName = "Help"
        yHelpItem.Switch = "/help:latency"
        yHelpItem.ExecuteOnDBLClick = True ' Avoid openeing a textbox 
        yHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        yHelpItem.IsHelpItem = True
        ' The help item uses the base B, not ySalt, so its position is one below the first regular
        ' item's.
        yHelpItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve yCollection.Item(yIndex)
        yCollection.Item(yIndex) = yHelpItem

        ' Last call, update the count of the items in the collection
        yCollection.Count = yIndex + 1

        ' Everything is good; return the collection
        Return yCollection

    End Function

End Module
