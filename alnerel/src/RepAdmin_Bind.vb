''' <summary>
''' Builds the input items for the bind command with the same recipe as the write-SPN form: each
''' item starts from InitializeMyCommandItem, ParamCounter and Syntax advance, properties are set in
''' a With block, and the Item array grows by one to hold it. The DSA_List combo and its three
''' dependent text boxes come first. Then come an optional SPN text box, the home server and
''' credential inputs, and a help item pointing at /help:bind. The returned collection holds 10
''' items at indexes 0 to 9, and its Count is set to 10 at the end.
''' </summary>
Module RepAdmin_Bind
    '//initializes the data stored within the MyCommandItemCollection object
    Public Function InitializeRepAdminBindData() As MyCommandItemCollection
        Dim RepAdminBindDataCollection As New MyCommandItemCollection
        ' The flags are set on the empty collection; -1 matches none of the indexes 0 to 9
        ' assigned below, so nothing starts selected.
        RepAdminBindDataCollection.ExtractDataOfSelectedItemOnly = False
        RepAdminBindDataCollection.IsEndOfBranch = True
        RepAdminBindDataCollection.CurrentlySelectedItemIndex = -1

        Dim SPNParamCollection As New MyCommandItem
        Dim HelpCommand As MyCommandItem
        ' Starting at -1 means the first increment yields index 0; each block must increment
        ' before assigning .Index or storing the item.
        Dim ParamCounter As Integer = -1
        ' With a global base of G, the nine input items receive positions G+1 through G+9, and the
        ' help item takes G.
        Dim Syntax As Integer = globalNextSyntaxPosition_

        '//NAMING CONVENSION FOR THINGS IN THE INTERFASE
        '//Name of command: this is what the user sees,usually a space between words instead of underscores
        '//Commandswitch: the actual switch or syntax that is used as is from the console: e.g. /u: or -u
        '//Commandparameter: database name,backup folder, all strings that are the essential arguments to that switch

        '//parameters of command
        '//REMEMBER TO USE PARAMCOUNTER BEFORE YOU ASSIGN ANYTHING TO COMMAND PARAMTER COLLECTION
        SPNParamCollection = InitializeMyCommandItem()
        ParamCounter = ParamCounter + 1
        Syntax += 1
        With SPNParamCollection
            .Index = ParamCounter
            '//name of command this will be usually text
            .DisplayName = "DSA_List"
            '//it is not actually an inputcontroltype but a ExtendedInputControlType
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            ' The first call uses (True, True), and every entry then passes the result of a
            ' (False, False) call as its index argument, in the order listed.
            IncrementComboIndex(True, True)
            ' Entry values such as site:, nc:, pnc:, mnc: and the fsmo_ values are the keys that
            ' the DependencyPolicies of the next three items match on, so they must be spelled
            ' identically.
            SetComboBoxData(.ComboBoxItems, "All DSAs in the enterprise/forest/configuration set", "*", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "All DSAs in site", "site:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "All GCs in the enterprise", "gc:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "All DSAs hosting NC", "nc:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "All DSAs hosting a partial copy of NC", "pnc:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "All DSAs hosting a master copy of NC", "mnc:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "FSMO PDC", "fsmo_pdc:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "FSMO DNM", "fsmo_dnm:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "FSMO Schema", "fsmo_schema:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "FSMO RID", "fsmo_rid:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "FSMO IM", "fsmo_im:", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "FSMO ISTG", "fsmo_istg:", IncrementComboIndex(False, False))
            .ForceTextValueColorToSwitchColor = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = Syntax
        End With
        ' ReDim Preserve grows Item to ParamCounter + 1 slots without discarding earlier items;
        ' the store on the next line fills the new last slot.
        ReDim Preserve RepAdminBindDataCollection.Item(ParamCounter)
        RepAdminBindDataCollection.Item(ParamCounter) = SPNParamCollection

        '//this parameter will only show if he 1rst parameter has text = site
        SPNParamCollection = InitializeMyCommandItem()
        ParamCounter = ParamCounter + 1
        Syntax += 1
        With SPNParamCollection
            .Index = ParamCounter
            .DisplayName = "Site name"
            ' Keyed on the site: combo value; changing either string alone would leave them out of
            ' step.
            .DependencyPolicies = "site:^1~2"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = Syntax
        End With
        ReDim Preserve RepAdminBindDataCollection.Item(ParamCounter)
        RepAdminBindDataCollection.Item(ParamCounter) = SPNParamCollection

        '//this parameter will only show if he 1rst parameter has text = nc, pnc or mnc
        SPNParamCollection = InitializeMyCommandItem()
        ParamCounter = ParamCounter + 1
        Syntax += 1
        With SPNParamCollection
            .Index = ParamCounter
            .DisplayName = "NC"
            .DependencyPolicies = "nc:^1~2,pnc:^1~2,mnc:^1~2"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = Syntax
        End With
        ReDim Preserve RepAdminBindDataCollection.Item(ParamCounter)
        RepAdminBindDataCollection.Item(ParamCounter) = SPNParamCollection

        '//this parameter will only show if he 1rst parameter has text = fsmo_pdc, fsmo_rid, fsmo_im or fsmo_istg
        SPNParamCollection = InitializeMyCommandItem()
        ParamCounter = ParamCounter + 1
        Syntax += 1
        With SPNParamCollection
            .Index = ParamCounter
            .DisplayName = "FSMO DN/RDN"
            ' Only fsmo_pdc:, fsmo_rid:, fsmo_im: and fsmo_istg: are listed, and IsRequired is
            ' left unset, unlike the Site name and NC items.
            .DependencyPolicies = "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = Syntax
        End With
        ReDim Preserve RepAdminBindDataCollection.Item(ParamCounter)
        RepAdminBindDataCollection.Item(ParamCounter) = SPNParamCollection

        '//continue with other parameters
        SPNParamCollection = InitializeMyCommandItem()
        ParamCounter = ParamCounter + 1
        Syntax += 1
        With SPNParamCollection
            .Index = ParamCounter
            ' Here SPN sets neither IsRequired nor a Switch and takes the group 4 background,
            ' unlike the required SPN item of the write-SPN form.
            .DisplayName = "SPN"
            .AutoQuote = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = Syntax
        End With
        ReDim Preserve RepAdminBindDataCollection.Item(ParamCounter)
        RepAdminBindDataCollection.Item(ParamCounter) = SPNParamCollection

        SPNParamCollection = InitializeMyCommandItem()
        ParamCounter = ParamCounter + 1
        Syntax += 1
        With SPNParamCollection
            .Index = ParamCounter
            .DisplayName = "Home server DNS name"
            ' Optional switch item: no IsRequired, no DependencyPolicies and no AutoQuote.
            .Switch = "/homeserver:"
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = Syntax
        End With
        ReDim Preserve RepAdminBindDataCollection.Item(ParamCounter)
        RepAdminBindDataCollection.Item(ParamCounter) = SPNParamCollection

        SPNParamCollection = InitializeMyCommandItem()
        ParamCounter = ParamCounter + 1
        Syntax += 1
        With SPNParamCollection
            .Index = ParamCounter
            .DisplayName = "Domain\User"
            .Switch = "/u:"
            .AutoQuote = True
            ' Groups 5, 6 and 74 repeat the numbers used by the matching Domain\User, password and
            ' retry items of the write-SPN form, so edits to these three should be made in both
            ' modules.
            .SharedValuesGroupIndex = 5
            .ConcatenateTextValueToPrevText = True
            .InputControlType = InputControlTypeEnum.TextBox
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = Syntax
        End With
        ReDim Preserve RepAdminBindDataCollection.Item(ParamCounter)
        RepAdminBindDataCollection.Item(ParamCounter) = SPNParamCollection

        SPNParamCollection = InitializeMyCommandItem()
        ParamCounter = ParamCounter + 1
        Syntax += 1
        With SPNParamCollection
            .Index = ParamCounter
            .DisplayName = "User's password"
            ' The /u: key refers to the Switch of the Domain\User item, so the two strings must
            ' stay the same.
            .DependencyPolicies = "/u:^1~2"
            .Switch = "/pw:"
            .SharedValuesGroupIndex = 6
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .InputControlType = InputControlTypeEnum.TextBox
            .IsPassword = True
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = Syntax
        End With
        ReDim Preserve RepAdminBindDataCollection.Item(ParamCounter)
        RepAdminBindDataCollection.Item(ParamCounter) = SPNParamCollection

        SPNParamCollection = InitializeMyCommandItem()
        ParamCounter = ParamCounter + 1
        Syntax += 1
        With SPNParamCollection
            .Index = ParamCounter
            .DisplayName = "Retry failed DC binding"
            .Switch = "/retry"
            ' CheckBox switch with no trailing colon, unlike the switches that take typed text.
            .InputControlType = InputControlTypeEnum.CheckBox
            .SharedValuesGroupIndex = 74
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = Syntax
        End With
        ReDim Preserve RepAdminBindDataCollection.Item(ParamCounter)
        RepAdminBindDataCollection.Item(ParamCounter) = SPNParamCollection

        '//show help item usually the last param of the array
        HelpCommand = New MyCommandItem
        ' The help item comes from New rather than InitializeMyCommandItem, yet still takes the
        ' next index, 9, as the last array slot.
        ParamCounter = ParamCounter + 1
        Syntax += 1
        With HelpCommand
            .Index = ParamCounter
            .DisplayName = "Help"
            .Switch = "/help:bind"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' The global base is used instead of Syntax, so the help item sits below every input
            ' item's position despite the increment above.
            .SyntaxPosition = globalNextSyntaxPosition_
        End With

        ReDim Preserve RepAdminBindDataCollection.Item(ParamCounter)
        RepAdminBindDataCollection.Item(ParamCounter) = HelpCommand

        ' 9 + 1 = 10, the length of Item after the last ReDim; this line must stay after the final
        ' store.
        RepAdminBindDataCollection.Count = ParamCounter + 1
        Return RepAdminBindDataCollection
    End Function
End Module
