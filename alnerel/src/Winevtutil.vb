Imports System
Imports System.Drawing
Imports alnerel.Declarations
Imports alnerel.Functions

Module WEvtUtil_InstallManifest
    ''' <summary>
    ''' Builds the option list for installing an event manifest. Properties are set directly on the
    ''' function name, which VB uses as the result variable, so nothing is returned until the final
    ''' Count is set.
    ''' </summary>
    Public Function InitializeWEvtUtilInstallManifestData() As MyCommandItemCollection
        InitializeWEvtUtilInstallManifestData.ExtractDataOfSelectedItemOnly = False
        InitializeWEvtUtilInstallManifestData.IsEndOfBranch = True
        InitializeWEvtUtilInstallManifestData.CurrentlySelectedItemIndex = -1  'initial value of a newly created MyCommandItemCollection
        Dim Item As New MyCommandItem
        'Reset values of the Item variable to its initial state.
        Dim Count As Integer = -1  'index of the Item
        ' The shared counter moves up by only one per call, while each option here takes its own
        ' position from a local copy. Example: with globalNextSyntaxPosition_ at 10 on entry, it
        ' becomes 11, the seven options take positions 12 through 18, and the counter stays at 11.
        Declarations.globalNextSyntaxPosition_ = Declarations.globalNextSyntaxPosition_ + 1
        Dim nextSyntaxPosition As Integer = Declarations.globalNextSyntaxPosition_

        ' Every option begins by reassigning Item from Functions.InitializeMyCommandItem. Keep
        ' that call first when adding an option, so that properties set for the previous option
        ' are not carried along.
        Item = Functions.InitializeMyCommandItem()
        ' Count starts at -1 and is raised before each option, so it always equals the array slot
        ' being filled. After the help option it holds the last index, which is why the
        ' collection's Count is set to Count + 1 at the end: seven here, sixteen in the query
        ' builder.
        Count = Count + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '->>>>>Next Command Item>>>>>
        Item.Index = Count
        ' This first option has no Switch and is required, so it is the bare argument rather than
        ' a /x: option.
        Item.DisplayName = "manifest file name" 'main text to be displayed for this item
        Item.InputControlType = Declarations.InputControlTypeEnum.TextBox  'textbox is the default input control type
        Item.BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileOpen
        Item.IsRequired = True
        Item.AutoQuote = True
        ' The filter uses the Windows Forms pairing of a label and a pattern separated by |.
        ' Further pairs are appended with another |.
        Item.FileFilterString = "XML files(*.xml)|*.xml"
        Item.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = nextSyntaxPosition

        'we have to check if there is enough array size first before we can copy the
        ReDim Preserve InitializeWEvtUtilInstallManifestData.Item(Count)
        ' The ReDim Preserve above grows the array to exactly Count + 1 slots just before this
        ' store. Without Preserve, every option stored earlier would be cleared.
        InitializeWEvtUtilInstallManifestData.Item(Count) = Item
        '<<<<<Next Command Item<<<<<
        '#####################################################################
        Item = Functions.InitializeMyCommandItem()
        Count = Count + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '->>>>>Next Command Item>>>>>
        Item.Index = Count
        Item.DisplayName = "Remote computer"
        'the item's switch
        Item.Switch = "/r:"
        ' Remote computer, user name, password, authentication type and Unicode use groups 54, 52,
        ' 53, 55 and 56 in both builders. Keep the numbers matched when changing either copy.
        Item.SharedValuesGroupIndex = 54
        Item.InputControlType = Declarations.InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        ' The /r: switch ends in a colon and the entered text is joined directly after it. Every
        ' switched option here sets this flag, while the first, unswitched option does not.
        Item.ConcatenateTextValueToPrevText = True
        ' The connection options (remote computer, user, password, authentication, Unicode) use
        ' the group 4 colour, while the manifest file uses group 1. The query builder keeps that
        ' same split.
        Item.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        Item.SyntaxPosition = nextSyntaxPosition

        'we have to check if there is enough array size first before we can copy the
        ReDim Preserve InitializeWEvtUtilInstallManifestData.Item(Count)
        InitializeWEvtUtilInstallManifestData.Item(Count) = Item
        '<<<<<Next Command Item<<<<<
        '#####################################################################
        Item = Functions.InitializeMyCommandItem()
        Count = Count + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '->>>>>Next Command Item>>>>>
        Item.Index = Count
        Item.DisplayName = "User name"
        'the item's switch
        Item.Switch = "/u:"
        ' The text before ^ matches the Switch of the Remote computer option exactly. /a: depends
        ' on /r: the same way, and password depends on this /u: option, so renaming any of these
        ' switches means updating every dependency string that names it.
        Item.DependencyPolicies = "/r:^14~24"
        Item.SharedValuesGroupIndex = 52
        Item.InputControlType = Declarations.InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        Item.SyntaxPosition = nextSyntaxPosition

        'we have to check if there is enough array size first before we can copy the
        ReDim Preserve InitializeWEvtUtilInstallManifestData.Item(Count)
        InitializeWEvtUtilInstallManifestData.Item(Count) = Item
        '<<<<<Next Command Item<<<<<
        '#####################################################################
        Item = Functions.InitializeMyCommandItem()
        Count = Count + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '->>>>>Next Command Item>>>>>
        Item.Index = Count
        Item.DisplayName = "password"
        'the item's switch
        Item.Switch = "/p:"
        Item.DependencyPolicies = "/u:^14~24"
        Item.SharedValuesGroupIndex = 53
        Item.InputControlType = Declarations.InputControlTypeEnum.TextBox
        Item.IsPassword = True
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        Item.SyntaxPosition = nextSyntaxPosition

        'we have to check if there is enough array size first before we can copy the
        ReDim Preserve InitializeWEvtUtilInstallManifestData.Item(Count)
        InitializeWEvtUtilInstallManifestData.Item(Count) = Item
        '<<<<<Next Command Item<<<<<
        '#####################################################################
        Item = Functions.InitializeMyCommandItem()
        Count = Count + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '->>>>>Next Command Item>>>>>
        Item.Index = Count
        Item.DisplayName = "Authentication type"
        'the item's switch
        Item.Switch = "/a:"
        Item.DependencyPolicies = "/r:^14~24"
        Item.SharedValuesGroupIndex = 55
        Item.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        'Add combobox items
        '-----------------------------
        Call IncrementComboIndex(True, True)
        ' IncrementComboIndex(True, True) is called once ahead of each list, and every entry takes
        ' its index from the next IncrementComboIndex(False, False) call. The order of these lines
        ' is therefore the order of the entries, and a new list needs the reset call before its
        ' first entry.
        SetComboBoxData(Item.ComboBoxItems, "default", "default", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "Negotiate", "negotiate", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "Kerberos", "kerberos", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "NTLM", "ntlm", IncrementComboIndex(False, False))
        '-----------------------------   
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        Item.SyntaxPosition = nextSyntaxPosition

        'we have to check if there is enough array size first before we can copy the
        ReDim Preserve InitializeWEvtUtilInstallManifestData.Item(Count)
        InitializeWEvtUtilInstallManifestData.Item(Count) = Item
        '<<<<<Next Command Item<<<<<
        '#####################################################################
        Item = Functions.InitializeMyCommandItem()
        Count = Count + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '->>>>>Next Command Item>>>>>
        Item.Index = Count
        Item.DisplayName = "Display output in Unicode"
        'the item's switch
        Item.Switch = "/uni:"
        Item.SharedValuesGroupIndex = 56
        Item.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        'Add combobox items
        '-----------------------------
        Call IncrementComboIndex(True, True)
        SetComboBoxData(Item.ComboBoxItems, "true", "true", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "false", "false", IncrementComboIndex(False, False))
        '-----------------------------
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        Item.SyntaxPosition = nextSyntaxPosition

        'we have to check if there is enough array size first before we can copy the
        ReDim Preserve InitializeWEvtUtilInstallManifestData.Item(Count)
        InitializeWEvtUtilInstallManifestData.Item(Count) = Item
        '<<<<<Next Command Item<<<<<
        '#####################################################################
        'Automatically add a Help Item
        Dim HelpItem As New MyCommandItem
        ' The help option is created with New MyCommandItem rather than
        ' Functions.InitializeMyCommandItem. It therefore starts from the type's own defaults
        ' instead of the ones that function applies.
        Count = Count + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '->>>>>Next Command Item>>>>>
        HelpItem.Index = Count
        HelpItem.DisplayName = "Help"  'in java version, the default displayname of help item is ""
        HelpItem.Switch = "/?" 'help switch      
        'In cxReg, the syntax position of the help command is the last order 
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        ' The help option gets the highest position only because it is added last. An option
        ' inserted after this block would follow /? instead.
        HelpItem.SyntaxPosition = nextSyntaxPosition

        'we have to check if there is enough array size first before we can copy the
        ReDim Preserve InitializeWEvtUtilInstallManifestData.Item(Count)
        InitializeWEvtUtilInstallManifestData.Item(Count) = HelpItem
        '<<<<<Next Command Item<<<<<

        '===================================
        'this should be the last task to be made
        InitializeWEvtUtilInstallManifestData.Count = Count + 1
        '===================================
    End Function
End Module

Module WEvtUtil_QueryEvents
    ''' <summary>
    ''' Builds the option list for querying events. It follows the same item-by-item pattern as the
    ''' manifest builder, with the connection options at the end in group 4 colour and the query
    ''' options in group 1 colour.
    ''' </summary>
    Public Function InitializeWEvtUtilQueryEventsData() As MyCommandItemCollection
        InitializeWEvtUtilQueryEventsData.ExtractDataOfSelectedItemOnly = False
        InitializeWEvtUtilQueryEventsData.IsEndOfBranch = True
        InitializeWEvtUtilQueryEventsData.CurrentlySelectedItemIndex = -1  'initial value of a newly created MyCommandItemCollection
        Dim Item As New MyCommandItem
        'Reset values of the Item variable to its initial state.
        Dim Count As Integer = -1  'index of the Item
        ' The global counter moves up by one per call, and the sixteen options below take global +
        ' 1 through global + 16 from the local copy. Example: on entry at 11, the counter becomes
        ' 12 and the options take 13 through 28.
        Declarations.globalNextSyntaxPosition_ = Declarations.globalNextSyntaxPosition_ + 1
        Dim nextSyntaxPosition As Integer = Declarations.globalNextSyntaxPosition_

        Item = Functions.InitializeMyCommandItem()
        Count = Count + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '->>>>>Next Command Item>>>>>
        Item.Index = Count
        ' As in the manifest builder, the first option has no Switch and is required, and it takes
        ' the lowest position of this list.
        Item.DisplayName = "log name/path" 'main text to be displayed for this item
        Item.InputControlType = Declarations.InputControlTypeEnum.TextBox  'textbox is the default input control type
        Item.BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileOpen
        Item.IsRequired = True
        Item.AutoQuote = True
        Item.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = nextSyntaxPosition

        'we have to check if there is enough array size first before we can copy the
        ReDim Preserve InitializeWEvtUtilQueryEventsData.Item(Count)
        InitializeWEvtUtilQueryEventsData.Item(Count) = Item
        '<<<<<Next Command Item<<<<<
        '#####################################################################
        Item = Functions.InitializeMyCommandItem()
        Count = Count + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '->>>>>Next Command Item>>>>>
        Item.Index = Count
        Item.DisplayName = "type of path"
        ' This option sets no Switch because each combo value is already a complete switch,
        ' /lf:true or /sq:true. The XPath dependency below refers to one of these values.
        Item.ForceTextValueColorToSwitchColor = True
        Item.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        'Add combobox items
        '-----------------------------  
        '=====================================
        Call IncrementComboIndex(True, True)
        ' The reset call above must stay ahead of these two entries, as in every other combo list
        ' in this file.
        SetComboBoxData(Item.ComboBoxItems, "Path is the path to a log file", "/lf:true", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "path is the path to a file that contains a structured query.", "/sq:true", IncrementComboIndex(False, False))
        '-----------------------------
        Item.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = nextSyntaxPosition

        'we have to check if there is enough array size first before we can copy the
        ReDim Preserve InitializeWEvtUtilQueryEventsData.Item(Count)
        InitializeWEvtUtilQueryEventsData.Item(Count) = Item
        '<<<<<Next Command Item<<<<<
        '#####################################################################
        Item = Functions.InitializeMyCommandItem()
        Count = Count + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '->>>>>Next Command Item>>>>>
        Item.Index = Count
        Item.DisplayName = "XPath query to filter events"
        'the item's switch
        Item.Switch = "/q:"
        ' The text before ^ is the whole combo value "/sq:true" from the "type of path" option,
        ' which has no Switch of its own. Keep this string matched to that value if either one
        ' changes.
        Item.DependencyPolicies = "/sq:true^24~0"
        Item.InputControlType = Declarations.InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = nextSyntaxPosition

        'we have to check if there is enough array size first before we can copy the
        ReDim Preserve InitializeWEvtUtilQueryEventsData.Item(Count)
        InitializeWEvtUtilQueryEventsData.Item(Count) = Item
        '<<<<<Next Command Item<<<<<
        '#####################################################################
        Item = Functions.InitializeMyCommandItem()
        Count = Count + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '->>>>>Next Command Item>>>>>
        Item.Index = Count
        Item.DisplayName = "previous query bookmark file"
        'the item's switch
        Item.Switch = "/bm:"
        Item.InputControlType = Declarations.InputControlTypeEnum.TextBox
        Item.BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileOpen
        Item.AutoQuote = True
        Item.FileFilterString = "XML files(*.xml)|*.xml"
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = nextSyntaxPosition

        'we have to check if there is enough array size first before we can copy the
        ReDim Preserve InitializeWEvtUtilQueryEventsData.Item(Count)
        InitializeWEvtUtilQueryEventsData.Item(Count) = Item
        '<<<<<Next Command Item<<<<<
        '#####################################################################
        Item = Functions.InitializeMyCommandItem()
        Count = Count + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '->>>>>Next Command Item>>>>>
        Item.Index = Count
        Item.DisplayName = "save bookmark of this query to file"
        'the item's switch
        Item.Switch = "/sbm:"
        Item.InputControlType = Declarations.InputControlTypeEnum.TextBox
        ' This uses a save dialog rather than an open dialog because the bookmark file is written
        ' by the query and may not exist yet. The /bm: option above reads an existing file and
        ' uses FileOpen.
        Item.BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileSave
        Item.AutoQuote = True
        Item.FileFilterString = "XML files(*.xml)|*.xml"
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = nextSyntaxPosition

        'we have to check if there is enough array size first before we can copy the
        ReDim Preserve InitializeWEvtUtilQueryEventsData.Item(Count)
        InitializeWEvtUtilQueryEventsData.Item(Count) = Item
        '<<<<<Next Command Item<<<<<
        '#####################################################################
        Item = Functions.InitializeMyCommandItem()
        Count = Count + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '->>>>>Next Command Item>>>>>
        Item.Index = Count
        Item.DisplayName = "direction of reading Events"
        'the item's switch
        Item.Switch = "/rd:"
        Item.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        'Add combobox items
        '-----------------------------
        '=====================================
        Call IncrementComboIndex(True, True)
        SetComboBoxData(Item.ComboBoxItems, "the most recent events are returned first", "true", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "do not reverse direction", "false", IncrementComboIndex(False, False))
        '-----------------------------   
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = nextSyntaxPosition

        'we have to check if there is enough array size first before we can copy the
        ReDim Preserve InitializeWEvtUtilQueryEventsData.Item(Count)
        InitializeWEvtUtilQueryEventsData.Item(Count) = Item
        '<<<<<Next Command Item<<<<<
        '#####################################################################
        Item = Functions.InitializeMyCommandItem()
        Count = Count + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '->>>>>Next Command Item>>>>>
        Item.Index = Count
        Item.DisplayName = "output format"
        'the item's switch
        Item.Switch = "/format:"
        Item.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        Item.AutoQuote = True
        'Add combobox items
        '-----------------------------
        '=====================================
        Call IncrementComboIndex(True, True)
        SetComboBoxData(Item.ComboBoxItems, "XML (default)", "xml", IncrementComboIndex(False, False))
        ' The value "text" in lowercase is the one the /l: dependency spells out. Changing it here
        ' without changing "/format:text" separates the two.
        SetComboBoxData(Item.ComboBoxItems, "Text", "text", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "Rendered XML", "RenderedXml", IncrementComboIndex(False, False))
        '-----------------------------   
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = nextSyntaxPosition

        'we have to check if there is enough array size first before we can copy the
        ReDim Preserve InitializeWEvtUtilQueryEventsData.Item(Count)
        InitializeWEvtUtilQueryEventsData.Item(Count) = Item
        '<<<<<Next Command Item<<<<<
        '#####################################################################
        Item = Functions.InitializeMyCommandItem()
        Count = Count + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '->>>>>Next Command Item>>>>>
        Item.Index = Count
        Item.DisplayName = "print event text in locale"
        'the item's switch
        Item.Switch = "/l:"
        'this corresponds to the (dependency_control_index negation = false) which means that execute only if these controls has valid value
        Item.DependencyPolicies = "/format:text^14~24"
        Item.InputControlType = Declarations.InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = nextSyntaxPosition

        'we have to check if there is enough array size first before we can copy the
        ReDim Preserve InitializeWEvtUtilQueryEventsData.Item(Count)
        InitializeWEvtUtilQueryEventsData.Item(Count) = Item
        '<<<<<Next Command Item<<<<<
        '#####################################################################
        Item = Functions.InitializeMyCommandItem()
        Count = Count + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '->>>>>Next Command Item>>>>>
        Item.Index = Count
        Item.DisplayName = "Maximum number of events to read"
        'the item's switch
        Item.Switch = "/c:"
        Item.InputControlType = Declarations.InputControlTypeEnum.TextBox

        Item.AutoQuote = True
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = nextSyntaxPosition

        'we have to check if there is enough array size first before we can copy the
        ReDim Preserve InitializeWEvtUtilQueryEventsData.Item(Count)
        InitializeWEvtUtilQueryEventsData.Item(Count) = Item
        '<<<<<Next Command Item<<<<<
        '#####################################################################
        Item = Functions.InitializeMyCommandItem()
        Count = Count + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '->>>>>Next Command Item>>>>>
        Item.Index = Count
        Item.DisplayName = "include a root element to produce well-formed XML"
        'the item's switch
        Item.Switch = "/e:"
        ' The text before ^ joins the /format: switch to the combo value "xml", which is the value
        ' column and not the label "XML (default)". The /l: option below uses the value "text" the
        ' same way.
        Item.DependencyPolicies = "/format:xml^14~24"
        Item.InputControlType = Declarations.InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = nextSyntaxPosition

        'we have to check if there is enough array size first before we can copy the
        ReDim Preserve InitializeWEvtUtilQueryEventsData.Item(Count)
        InitializeWEvtUtilQueryEventsData.Item(Count) = Item
        '<<<<<Next Command Item<<<<<
        '#####################################################################
        Item = Functions.InitializeMyCommandItem()
        Count = Count + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '->>>>>Next Command Item>>>>>
        Item.Index = Count
        Item.DisplayName = "Remote computer"
        'the item's switch
        Item.Switch = "/r:"
        ' These group numbers (54 here, then 52, 53, 55 and 56 below) are the same ones the
        ' install-manifest builder uses for the same options.
        Item.SharedValuesGroupIndex = 54
        Item.InputControlType = Declarations.InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        Item.SyntaxPosition = nextSyntaxPosition

        'we have to check if there is enough array size first before we can copy the
        ReDim Preserve InitializeWEvtUtilQueryEventsData.Item(Count)
        InitializeWEvtUtilQueryEventsData.Item(Count) = Item
        '<<<<<Next Command Item<<<<<
        '#####################################################################
        Item = Functions.InitializeMyCommandItem()
        Count = Count + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '->>>>>Next Command Item>>>>>
        Item.Index = Count
        Item.DisplayName = "User name"
        'the item's switch
        Item.Switch = "/u:"
        ' The text before ^ must match the /r: Switch above exactly. Password and authentication
        ' type depend on /u: and /r: the same way as in the install-manifest builder.
        Item.DependencyPolicies = "/r:^14~24"
        Item.SharedValuesGroupIndex = 52
        Item.InputControlType = Declarations.InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        Item.SyntaxPosition = nextSyntaxPosition

        'we have to check if there is enough array size first before we can copy the
        ReDim Preserve InitializeWEvtUtilQueryEventsData.Item(Count)
        InitializeWEvtUtilQueryEventsData.Item(Count) = Item
        '<<<<<Next Command Item<<<<<
        '#####################################################################
        Item = Functions.InitializeMyCommandItem()
        Count = Count + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '->>>>>Next Command Item>>>>>
        Item.Index = Count
        Item.DisplayName = "password"
        'the item's switch
        Item.Switch = "/p:"
        Item.DependencyPolicies = "/u:^14~24"
        Item.SharedValuesGroupIndex = 53
        Item.InputControlType = Declarations.InputControlTypeEnum.TextBox
        Item.IsPassword = True
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        Item.SyntaxPosition = nextSyntaxPosition

        'we have to check if there is enough array size first before we can copy the
        ReDim Preserve InitializeWEvtUtilQueryEventsData.Item(Count)
        InitializeWEvtUtilQueryEventsData.Item(Count) = Item
        '<<<<<Next Command Item<<<<<
        '#####################################################################
        Item = Functions.InitializeMyCommandItem()
        Count = Count + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '->>>>>Next Command Item>>>>>
        Item.Index = Count
        Item.DisplayName = "Authentication type"
        'the item's switch
        Item.Switch = "/a:"
        Item.DependencyPolicies = "/r:^14~24"
        Item.SharedValuesGroupIndex = 55
        Item.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        'Add combobox items
        '-----------------------------
        Call IncrementComboIndex(True, True)
        SetComboBoxData(Item.ComboBoxItems, "default", "default", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "Negotiate", "negotiate", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "Kerberos", "kerberos", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "NTLM", "ntlm", IncrementComboIndex(False, False))
        '-----------------------------   
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        Item.SyntaxPosition = nextSyntaxPosition

        'we have to check if there is enough array size first before we can copy the
        ReDim Preserve InitializeWEvtUtilQueryEventsData.Item(Count)
        InitializeWEvtUtilQueryEventsData.Item(Count) = Item
        '<<<<<Next Command Item<<<<<
        '#####################################################################
        Item = Functions.InitializeMyCommandItem()
        Count = Count + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '->>>>>Next Command Item>>>>>
        Item.Index = Count
        Item.DisplayName = "Display output in Unicode"
        'the item's switch
        Item.Switch = "/uni:"
        Item.SharedValuesGroupIndex = 56
        Item.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        'Add combobox items
        '-----------------------------
        Call IncrementComboIndex(True, True)
        SetComboBoxData(Item.ComboBoxItems, "true", "true", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "false", "false", IncrementComboIndex(False, False))
        '-----------------------------
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
        Item.SyntaxPosition = nextSyntaxPosition

        'we have to check if there is enough array size first before we can copy the
        ReDim Preserve InitializeWEvtUtilQueryEventsData.Item(Count)
        InitializeWEvtUtilQueryEventsData.Item(Count) = Item
        '<<<<<Next Command Item<<<<<
        '#####################################################################
        'Automatically add a Help Item
        Dim HelpItem As New MyCommandItem
        Count = Count + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '->>>>>Next Command Item>>>>>
        HelpItem.Index = Count
        HelpItem.DisplayName = "Help"  'in java version, the default displayname of help item is ""
        HelpItem.Switch = "/?" 'help switch      
        'In cxReg, the syntax position of the help command is the last order 
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        ' As in the install-manifest builder, /? gets the highest position only because this block
        ' is the last one before Count is set.
        HelpItem.SyntaxPosition = nextSyntaxPosition

        'we have to check if there is enough array size first before we can copy the
        ReDim Preserve InitializeWEvtUtilQueryEventsData.Item(Count)
        InitializeWEvtUtilQueryEventsData.Item(Count) = HelpItem
        '<<<<<Next Command Item<<<<<

        '===================================
        'this should be the last task to be made
        InitializeWEvtUtilQueryEventsData.Count = Count + 1
        '===================================
    End Function
End Module
