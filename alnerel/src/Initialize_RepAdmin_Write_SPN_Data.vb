''' <summary>
''' Builds, in one call, the ordered set of input items the interface shows for the write-SPN
''' command: a DSA_List combo box, three text boxes each tied to certain combo values, then
''' Operation, Account DN and SPN, optional home server and credential inputs, and a closing help
''' item. Every item follows one recipe: take a value from InitializeMyCommandItem, advance
''' ParamCounter and Syntax, and fill properties in a With block. Then grow the Item array by one
''' with ReDim Preserve and store the item at ParamCounter. The result holds 12 items at indexes 0
''' to 11 in the order written, and its Count is set to match.
''' </summary>
Module Initialize_RepAdmin_Write_SPN_Data
    '//initializes the data stored within the MyCommandItemCollection object
    Public Function InitializeRepAdminWriteSPNData() As MyCommandItemCollection
        '//initializes the data/param/commands for the write spn command
        '//This function initializes the datastructure that holds:
        '// -the displayed text
        '// -function names
        '// -variables
        '//please note that parameters having the same index that is the
        '//same group should have the same name,type,iscompulsory etc to avoid undesirable results(when developing)
        Dim RepAdminWriteSPNDataCollection As New MyCommandItemCollection
        ' These three flags are set before any item is added; -1 lies outside the item indexes 0
        ' to 11 assigned below, so the collection starts with no item marked as selected.
        RepAdminWriteSPNDataCollection.ExtractDataOfSelectedItemOnly = False
        RepAdminWriteSPNDataCollection.IsEndOfBranch = True
        RepAdminWriteSPNDataCollection.CurrentlySelectedItemIndex = -1

        Dim SPNParamCollection As New MyCommandItem
        Dim HelpCommand As MyCommandItem
        ' Starts at -1 because each block increments it before use: the first item gets index 0,
        ' and after the help item it equals 11, the top array index.
        Dim ParamCounter As Integer = -1
        ' Syntax positions count up from the global base: with base G the eleven input items get
        ' G+1 through G+11 in the order written, while the help item is given G itself.
        Dim Syntax As Integer = globalNextSyntaxPosition_

        '//NAMING CONVENSION FOR THINGS IN THE INTERFASE
        '//Name of command: this is what the user sees,usually a space between words instead of underscores
        '//Commandswitch: the actual switch or syntax that is used as is from the console: e.g. /u: or -u
        '//Commandparameter: database name,backup folder, all strings that are the essential arguments to that switch

        '//parameters of command
        '//REMEMBER TO USE PARAMCOUNTER BEFORE YOU ASSIGN ANYTHING TO COMMAND PARAMTER COLLECTION
        SPNParamCollection = InitializeMyCommandItem()
        ' The increment must come before .Index and the ReDim below; placed after the store, the
        ' first item would be written to index -1.
        ParamCounter = ParamCounter + 1
        Syntax += 1
        With SPNParamCollection
            .Index = ParamCounter
            '//name of command this will be usually text
            .DisplayName = "DSA_List"
            '//it is not actually an inputcontroltype but a ExtendedInputControlType
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            ' The (True, True) call comes once before the list, and each SetComboBoxData call
            ' passes the result of a (False, False) call as its index argument; the Operation
            ' combo repeats this pattern.
            IncrementComboIndex(True, True)
            ' The second string of each entry, such as site:, nc: or fsmo_pdc:, is the exact text
            ' that the DependencyPolicies strings of the next three items are keyed on.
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
        ' ReDim Preserve resizes Item to ParamCounter + 1 slots and keeps the items already
        ' stored, so each block must store its item in the slot just created.
        ReDim Preserve RepAdminWriteSPNDataCollection.Item(ParamCounter)
        RepAdminWriteSPNDataCollection.Item(ParamCounter) = SPNParamCollection

        '//this parameter will only show if the 1rst parameter has text = site
        SPNParamCollection = InitializeMyCommandItem()
        ParamCounter = ParamCounter + 1
        Syntax += 1
        With SPNParamCollection
            .Index = ParamCounter
            .DisplayName = "Site name"
            ' The key before ^ is the site: value of the DSA_List combo, spelled exactly; the two
            ' strings must be changed together.
            .DependencyPolicies = "site:^1~2"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = Syntax
        End With
        ReDim Preserve RepAdminWriteSPNDataCollection.Item(ParamCounter)
        RepAdminWriteSPNDataCollection.Item(ParamCounter) = SPNParamCollection

        '//this parameter will only show if the 1rst parameter has text = nc, pnc or mnc
        SPNParamCollection = InitializeMyCommandItem()
        ParamCounter = ParamCounter + 1
        Syntax += 1
        With SPNParamCollection
            .Index = ParamCounter
            .DisplayName = "NC"
            ' Three comma-separated entries, one for each of the nc:, pnc: and mnc: combo values,
            ' all sharing the same ^1~2 suffix.
            .DependencyPolicies = "nc:^1~2,pnc:^1~2,mnc:^1~2"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = Syntax
        End With
        ReDim Preserve RepAdminWriteSPNDataCollection.Item(ParamCounter)
        RepAdminWriteSPNDataCollection.Item(ParamCounter) = SPNParamCollection

        '//this parameter will only show if the 1rst parameter has text = fsmo_pdc, fsmo_rid, fsmo_im or fsmo_istg
        SPNParamCollection = InitializeMyCommandItem()
        ParamCounter = ParamCounter + 1
        Syntax += 1
        With SPNParamCollection
            .Index = ParamCounter
            .DisplayName = "FSMO DN/RDN"
            ' Lists four of the six fsmo_ combo values; fsmo_dnm: and fsmo_schema: have no entry
            ' here. Unlike Site name and NC, this item leaves IsRequired unset.
            .DependencyPolicies = "fsmo_pdc:^1~2,fsmo_rid:^1~2,fsmo_im:^1~2,fsmo_istg:^1~2"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = Syntax
        End With
        ReDim Preserve RepAdminWriteSPNDataCollection.Item(ParamCounter)
        RepAdminWriteSPNDataCollection.Item(ParamCounter) = SPNParamCollection

        '//continue with other parameters
        SPNParamCollection = InitializeMyCommandItem()
        ParamCounter = ParamCounter + 1
        Syntax += 1
        With SPNParamCollection
            .Index = ParamCounter
            .DisplayName = "Operation"
            .InputControlType = InputControlTypeEnum.ComboBox
            .IsRequired = True
            .AutoQuote = True
            ' Same index-call pattern as DSA_List, with three entries whose values are add,
            ' replace and delete; unlike DSA_List, this combo sets IsRequired.
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "Add", "add", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Replace", "replace", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Delete", "delete", IncrementComboIndex(False, False))
            .ForceTextValueColorToSwitchColor = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = Syntax
        End With
        ReDim Preserve RepAdminWriteSPNDataCollection.Item(ParamCounter)
        RepAdminWriteSPNDataCollection.Item(ParamCounter) = SPNParamCollection

        SPNParamCollection = InitializeMyCommandItem()
        ParamCounter = ParamCounter + 1
        Syntax += 1
        With SPNParamCollection
            .Index = ParamCounter
            ' Account DN and SPN set no Switch and no DependencyPolicies; both are required text
            ' boxes carrying only their typed text.
            .DisplayName = "Account DN"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = Syntax
        End With
        ReDim Preserve RepAdminWriteSPNDataCollection.Item(ParamCounter)
        RepAdminWriteSPNDataCollection.Item(ParamCounter) = SPNParamCollection

        SPNParamCollection = InitializeMyCommandItem()
        ParamCounter = ParamCounter + 1
        Syntax += 1
        With SPNParamCollection
            .Index = ParamCounter
            .DisplayName = "SPN"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = Syntax
        End With
        ReDim Preserve RepAdminWriteSPNDataCollection.Item(ParamCounter)
        RepAdminWriteSPNDataCollection.Item(ParamCounter) = SPNParamCollection

        SPNParamCollection = InitializeMyCommandItem()
        ParamCounter = ParamCounter + 1
        Syntax += 1
        With SPNParamCollection
            .Index = ParamCounter
            .DisplayName = "Home server DNS name"
            ' First item here with a Switch; it sets neither IsRequired, DependencyPolicies nor
            ' AutoQuote.
            .Switch = "/homeserver:"
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = Syntax
        End With
        ReDim Preserve RepAdminWriteSPNDataCollection.Item(ParamCounter)
        RepAdminWriteSPNDataCollection.Item(ParamCounter) = SPNParamCollection

        SPNParamCollection = InitializeMyCommandItem()
        ParamCounter = ParamCounter + 1
        Syntax += 1
        With SPNParamCollection
            .Index = ParamCounter
            .DisplayName = "Domain\User"
            .Switch = "/u:"
            .AutoQuote = True
            ' The numbers 5, 6 and 74 on the Domain\User, password and retry items are the same
            ' ones RepAdmin_Bind gives its matching items, so a change to name, type or required
            ' flag here should be mirrored there.
            .SharedValuesGroupIndex = 5
            .ConcatenateTextValueToPrevText = True
            .InputControlType = InputControlTypeEnum.TextBox
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            ' Credential and retry items use the group 3 background, setting them apart from the
            ' group 1 target and operation items above.
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = Syntax
        End With
        ReDim Preserve RepAdminWriteSPNDataCollection.Item(ParamCounter)
        RepAdminWriteSPNDataCollection.Item(ParamCounter) = SPNParamCollection

        SPNParamCollection = InitializeMyCommandItem()
        ParamCounter = ParamCounter + 1
        Syntax += 1
        With SPNParamCollection
            .Index = ParamCounter
            .DisplayName = "User's password"
            ' The key /u: is the Switch of the Domain\User item just above, not a combo value, so
            ' renaming that switch means changing this string as well.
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
        ReDim Preserve RepAdminWriteSPNDataCollection.Item(ParamCounter)
        RepAdminWriteSPNDataCollection.Item(ParamCounter) = SPNParamCollection

        SPNParamCollection = InitializeMyCommandItem()
        ParamCounter = ParamCounter + 1
        Syntax += 1
        With SPNParamCollection
            .Index = ParamCounter
            .DisplayName = "Retry failed DC binding"
            .Switch = "/retry"
            ' A CheckBox whose switch /retry has no trailing colon, unlike the switches that take
            ' typed text.
            .InputControlType = InputControlTypeEnum.CheckBox
            .SharedValuesGroupIndex = 74
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = Syntax
        End With
        ReDim Preserve RepAdminWriteSPNDataCollection.Item(ParamCounter)
        RepAdminWriteSPNDataCollection.Item(ParamCounter) = SPNParamCollection

        '//show help item usually the last param of the array
        HelpCommand = New MyCommandItem
        ' HelpCommand is made with New rather than InitializeMyCommandItem, so any defaults that
        ' function applies are absent; ParamCounter still advances, giving it the last index, 11.
        ParamCounter = ParamCounter + 1
        Syntax += 1
        With HelpCommand
            .Index = ParamCounter
            .DisplayName = "Help"
            .Switch = "/help:writespn"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Uses the global base rather than Syntax, so the Syntax increment above has no effect
            ' on this item and it gets the lowest position of the set.
            .SyntaxPosition = globalNextSyntaxPosition_
        End With

        ReDim Preserve RepAdminWriteSPNDataCollection.Item(ParamCounter)
        RepAdminWriteSPNDataCollection.Item(ParamCounter) = HelpCommand

        ' Count is the array length, 11 + 1 = 12; it must be set after the last store so it
        ' matches the final ReDim.
        RepAdminWriteSPNDataCollection.Count = ParamCounter + 1
        Return RepAdminWriteSPNDataCollection
    End Function
End Module
