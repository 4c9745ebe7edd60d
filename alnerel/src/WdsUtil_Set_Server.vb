''' <summary>
''' Builds the complete, ordered list of command items behind a server-settings command, with
''' switches such as /server:, /authorize:, /autoaddpolicy and /transport, and returns it as one new
''' collection. Each block takes a fresh item from InitializeMyCommandItem and sets its display
''' name, switch, input control, color group and syntax position. The block then grows the
''' collection array by one with ReDim Preserve and stores the item at the next zero-based index.
''' Items that only apply after another choice carry a DependencyPolicies string that names a
''' switch, a switch with a chosen value, or another item's GUID in braces. A help item always
''' closes the list, and Count is taken from the last index. The global globalNextSyntaxPosition_ is
''' read and advanced once per call, so the order of this call against the other syntax builders
''' decides which positions the items get.
''' </summary>
Module WdsUtil_Set_Server

    ''' <summary>
    ''' Takes no arguments and returns a collection built entirely inside the call. Its only effect
    ''' outside the call is the single increment of globalNextSyntaxPosition_, so calling it twice
    ''' gives two separate collections with different syntax positions.
    ''' </summary>
    Function InitializeWdsUtilSetServerData() As MyCommandItemCollection

        'In order to quickly understand this routine, the user should examine ZZ_cmd_ListOfSyntaxesDB.vb

        Dim tp As New MyCommandItemCollection
        ' All three collection-level flags are set before any item is added.
        ' CurrentlySelectedItemIndex starts at -1, a value no stored item has, because item
        ' indices begin at 0.
        tp.ExtractDataOfSelectedItemOnly = False
        tp.IsEndOfBranch = True
        tp.CurrentlySelectedItemIndex = -1

        ' Only the variable is reused here. The New instance is replaced at the first block, and
        ' every later block also reassigns w from InitializeMyCommandItem before setting any
        ' field.
        Dim w As New MyCommandItem

        ' Starting at -1 means the first "ndx = ndx + 1" gives 0. The same number then serves as
        ' the item's Index, as the new upper bound for ReDim Preserve, and as the array slot, so
        ' all three always agree.
        Dim ndx As Integer = -1

        ' The shared counter advances by exactly one per call, whatever number of items follows.
        ' For example, if it is 40 on entry, it leaves as 41, and the local copy below starts from
        ' 41.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1

        ' This local copy is bumped before every item, including the first two, which ignore it.
        ' It then runs past the global, which stays one above its entry value. Tracing from 41:
        ' progress makes it 42, verbose 43, and the server-name item stores 44.
        Dim ndxSyntax As Integer = globalNextSyntaxPosition_


        ' Every item block follows the same order. It takes a fresh item, advances ndx and
        ' ndxSyntax, fills the fields, widens the array, and then stores the item. Adding a block
        ' means keeping both increments, or later indices and positions shift out of step.
        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Display progress status"
        w.Switch = "/progress"
        ' The progress item gives its group as a plain number, while verbose and server name use
        ' ValuesGroup members. A new item meant to be grouped with one of these must use the same
        ' value in the same form.
        w.SharedValuesGroupIndex = 65

        w.InputControlType = InputControlTypeEnum.CheckBox
        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' Progress and verbose take the fixed positions 2 and 3, not ndxSyntax. Their positions
        ' therefore never depend on globalNextSyntaxPosition_, while every item from server name
        ' onward does.
        w.SyntaxPosition = 2

        ' ReDim Preserve raises the upper bound to ndx and keeps the items already stored. It must
        ' run before the assignment on the next line, or writing to slot ndx would fall outside
        ' the array.
        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Display verbose output"
        w.Switch = "/verbose"
        w.SharedValuesGroupIndex = ValuesGroup.Verbose

        w.InputControlType = InputControlTypeEnum.CheckBox
        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        w.SyntaxPosition = 3


        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        ' From here on, each value-taking switch ends in a colon and sets
        ' ConcatenateTextValueToPrevText. The typed or chosen value is meant to follow the switch
        ' text, as in /server: followed by a name. Checkbox switches without a colon leave that
        ' flag unset.
        w.DisplayName = "server name"
        w.Switch = "/server:"
        w.SharedValuesGroupIndex = ValuesGroup.ServerName

        w.InputControlType = InputControlTypeEnum.TextBox
        ' AutoQuote is set on the free-text items and on the items that reuse yesNoCombO_. It is
        ' not set on most items that build their own combo list below, so those values go out
        ' without that setting.
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Authorize DHCP"
        w.Switch = "/authorize:"
        w.InputControlType = InputControlTypeEnum.ComboBox

        ' This item takes the module-level yesNoCombO_ list instead of adding its own entries.
        ' Every item that assigns this list offers the same choices, and changing the list changes
        ' all of them.
        w.ComboBoxItems = yesNoCombO_
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w


        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "enable DHCP Rogue Detection"
        w.Switch = "/roguedetection:"
        w.InputControlType = InputControlTypeEnum.ComboBox

        w.ComboBoxItems = yesNoCombO_
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w


        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "clients answer mode"
        w.Switch = "/answerclients:"
        w.InputControlType = InputControlTypeEnum.ComboBox

        ' Each block that builds its own combo list first calls IncrementComboIndex(True, True).
        ' It then passes IncrementComboIndex(False, False) as the last argument of every entry,
        ' and VB evaluates that argument once per call, top to bottom. A new list should keep this
        ' leading call so its entries are numbered the same way as the existing lists.
        IncrementComboIndex(True, True)
        ' The arguments are the text shown to the user, the text placed after the switch, and the
        ' entry number. For example, choosing "Known clients" supplies "known" after
        ' /answerclients:.
        SetComboBoxData(w.ComboBoxItems, "All clients", "all", IncrementComboIndex(False, False))
        SetComboBoxData(w.ComboBoxItems, "Known clients", "known", IncrementComboIndex(False, False))
        SetComboBoxData(w.ComboBoxItems, "None", "none", IncrementComboIndex(False, False))
        ' Unlike the yes/no items above, this item sets no AutoQuote, so its value is handled
        ' differently from theirs even though both are combo boxes.
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w


        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Response Delay time (seconds)"
        w.Switch = "/responsedelay:"
        w.InputControlType = InputControlTypeEnum.TextBox
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Allow No f12 For New Clients"
        w.Switch = "/allown12fornewclients:"
        w.InputControlType = InputControlTypeEnum.ComboBox

        w.ComboBoxItems = yesNoCombO_
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "enable Architecture Discovery"
        w.Switch = "/architecturediscovery:"
        w.InputControlType = InputControlTypeEnum.ComboBox

        w.ComboBoxItems = yesNoCombO_
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Reset Boot Program"
        w.Switch = "/resetbootprogram:"
        w.InputControlType = InputControlTypeEnum.ComboBox

        w.ComboBoxItems = yesNoCombO_
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Default X86 X64 Image Type"
        w.Switch = "/defaultx86x64imagetype:"
        w.InputControlType = InputControlTypeEnum.ComboBox

        ' This list follows the same reset-then-number pattern as the client-answer list. The
        ' chosen value ("x86", "x64" or "both") is what follows /defaultx86x64imagetype:.
        IncrementComboIndex(True, True)
        SetComboBoxData(w.ComboBoxItems, "x86", "x86", IncrementComboIndex(False, False))
        SetComboBoxData(w.ComboBoxItems, "x64", "x64", IncrementComboIndex(False, False))
        SetComboBoxData(w.ComboBoxItems, "Both", "both", IncrementComboIndex(False, False))
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w


        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Use DHCP Ports"
        w.Switch = "/usedhcpports:"
        w.InputControlType = InputControlTypeEnum.ComboBox

        w.ComboBoxItems = yesNoCombO_
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "configure DHCP Option 60"
        w.Switch = "/dhcpoption60:"
        w.InputControlType = InputControlTypeEnum.ComboBox

        w.ComboBoxItems = yesNoCombO_
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        ' The port number is entered as free text. Nothing in this function restricts it to digits
        ' or to a range, so any check has to happen where the value is used.
        w.DisplayName = "RPC Port number"
        w.Switch = "/rpcport:"
        w.InputControlType = InputControlTypeEnum.TextBox
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w


        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Boot Program Relative path "
        w.Switch = "/bootprogram:"
        w.InputControlType = InputControlTypeEnum.TextBox
        ' FileOpen lets the user pick the path with a file dialog. The same dialog type is set on
        ' every relative-path text box in this list.
        w.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        ' The boot program and its architecture item both use color group 4, which marks the pair
        ' visually. No other item in this function uses group 4.
        w.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "boot program Architecture"
        w.Switch = "/architecture:"
        ' The dependency string is built from four parts: the switch it depends on,
        ' BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR, a code, and VALUE_OF_DEPENDENT_ITEM_SEPARATOR with
        ' "2". The full string here is "/bootprogram:", that character, "13", the separator and
        ' "2". The same shape with code "1" is used wherever an item depends on a checkbox switch.
        w.DependencyPolicies = "/bootprogram:" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "13" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.ComboBox
        ' This architecture item is marked required, as are the no-F12 and auto-add-settings
        ' architecture items and the banned-GUID add/remove choice.
        w.IsRequired = True
        IncrementComboIndex(True, True)

        ' setcomboboxdata and SetComboBoxData are the same method, because VB identifiers are not
        ' case-sensitive. The difference in spelling has no effect.
        setcomboboxdata(w.ComboBoxItems, "x86", "x86", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "IA64", "ia64", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "x64", "x64", IncrementComboIndex(False, False))
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "No f12 Boot Program Relative path "
        w.Switch = "/n12bootprogram:"
        w.InputControlType = InputControlTypeEnum.TextBox
        w.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "no f12 boot program Architecture"
        ' The /architecture: switch text appears five times in this list, each time under a
        ' different DependencyPolicies string. The string, not the switch, is what separates this
        ' item from the boot-program one above it.
        w.Switch = "/architecture:"
        ' This item follows the boot-program pattern, except that it names /n12bootprogram:, so
        ' the choice is tied to the no-F12 path item just before it.
        w.DependencyPolicies = "/n12bootprogram:" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "13" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.ComboBox
        w.IsRequired = True
        IncrementComboIndex(True, True)
        setcomboboxdata(w.ComboBoxItems, "x86", "x86", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "IA64", "ia64", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "x64", "x64", IncrementComboIndex(False, False))
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Boot Image Relative path "
        w.Switch = "/bootimage:"
        w.InputControlType = InputControlTypeEnum.TextBox
        w.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "boot Image Architecture"
        w.Switch = "/architecture:"
        ' This boot-image architecture item does not set IsRequired, unlike the two architecture
        ' items tied to boot programs above.
        w.DependencyPolicies = "/bootimage:" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "13" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(True, True)
        setcomboboxdata(w.ComboBoxItems, "x86", "x86", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "IA64", "ia64", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "x64", "x64", IncrementComboIndex(False, False))
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Preferred domain controller"
        w.Switch = "/preferreddc:"
        w.InputControlType = InputControlTypeEnum.TextBox
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Preferred Global Catalog server"
        w.Switch = "/preferredgc:"
        w.InputControlType = InputControlTypeEnum.TextBox
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Prestage Using MAC addresses"
        w.Switch = "/prestageusingmac:"
        w.InputControlType = InputControlTypeEnum.ComboBox

        w.ComboBoxItems = yesNoCombO_
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "New Machine Naming Policy"
        w.Switch = "/newmachinenamingpolicy:"
        w.InputControlType = InputControlTypeEnum.TextBox
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "New Machine OU"
        ' The switch has no trailing colon and the item is a checkbox, so it sets no AutoQuote or
        ' concatenation flag. It acts as the parent that the OU type and domain items below depend
        ' on.
        w.Switch = "/newmachineou"

        w.InputControlType = InputControlTypeEnum.CheckBox
        w.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "New Machine OU Type"
        w.Switch = "/type:"
        ' The code "1" appears in every dependency that names a bare checkbox switch here:
        ' /newmachineou, /wdsclientlogging, /wdsunattend, /autoaddpolicy, /autoaddsettings,
        ' /bindpolicy, /bannedguidpolicy, /bcdrefreshpolicy and /transport.
        w.DependencyPolicies = "/newmachineou" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(True, True)
        ' The value "serverdomain" is what follows /type:. The long display texts only describe
        ' the choice.
        setcomboboxdata(w.ComboBoxItems, " create accounts in the computer container for the server's domain", "serverdomain", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "create accounts in computer container for the domain of user performing installation", "userdomain ", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "create accounts in same domain location as the account of user performing installation", "userou", IncrementComboIndex(False, False))
        ' The value "custom" must stay exactly as written. The OU-domain item below names
        ' "/type:custom" in its dependency, and that dependency text would no longer match this
        ' value if the value were renamed.
        setcomboboxdata(w.ComboBoxItems, "create accounts in a specified OU", "custom", IncrementComboIndex(False, False))
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Domain name of OU"
        w.Switch = "/ou:"
        ' Two conditions are joined with ADD_DEPENDENT_ITEM_SEPARATOR: the /newmachineou checkbox
        ' and the /type: switch with its value custom. That separator is placed before
        ' BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR and the code "13".
        w.DependencyPolicies = "/newmachineou" & ADD_DEPENDENT_ITEM_SEPARATOR & "/type:custom" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "13" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.TextBox
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Domain Search Order"
        w.Switch = "/domainsearchorder:"
        ' This list has two entries, "gconly" and "dcfirst". Like other self-built lists it sets
        ' no AutoQuote.
        w.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(True, True)
        setcomboboxdata(w.ComboBoxItems, "Global Catalog Only", "gconly", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "Domain Controller First", "dcfirst", IncrementComboIndex(False, False))

        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "New Machine Domain Joining"
        w.Switch = "/newmachinedomainjoin:"
        w.InputControlType = InputControlTypeEnum.ComboBox

        w.ComboBoxItems = yesNoCombO_
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "OSC Menu Name"
        w.Switch = "/oscmenuname:"
        w.InputControlType = InputControlTypeEnum.TextBox
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w


        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        ' This checkbox starts the client-logging group. It and its two dependents all use color
        ' group 6, which the BCD refresh items further down also use.
        w.DisplayName = "WDS Client Logging "
        w.Switch = "/wdsclientlogging"
        w.InputControlType = InputControlTypeEnum.CheckBox
        w.PermanentBgColor = globalItemGroup_6_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy
        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w


        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Client Logging Enabled"
        ' The /enabled: switch text appears again under /bcdrefreshpolicy. Only the dependency
        ' strings tell the two items apart.
        w.Switch = "/enabled:"
        w.DependencyPolicies = "/wdsclientlogging" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.ComboBox
        w.ComboBoxItems = yesNoCombO_
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_6_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "WDS Client Logging Level"
        w.Switch = "/logginglevel:"
        w.DependencyPolicies = "/wdsclientlogging" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(True, True)
        ' Choosing "disable logging" sends the value "none". The stored value, not the display
        ' text, is what follows /logginglevel:.
        setcomboboxdata(w.ComboBoxItems, "disable logging", "none", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "only errors", "errors", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "warnings and errors. ", "warnings", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "errors, warnings, and informational events", "info", IncrementComboIndex(False, False))
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_6_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "WDS Unattended installation policy"
        ' This checkbox opens the unattend group. Every item that depends on it uses color group
        ' 2, and no other item in this list does.
        w.Switch = "/wdsunattend"
        w.InputControlType = InputControlTypeEnum.CheckBox
        w.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy
        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w


        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "enable / disable Unattended installation"
        w.Switch = "/policy:"
        w.DependencyPolicies = "/wdsunattend" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"

        w.InputControlType = InputControlTypeEnum.ComboBox
        ' This item draws its choices from enabledDisabledCombo_ rather than yesNoCombO_. It is
        ' the only item here that uses that shared list.
        w.ComboBoxItems = enabledDisabledCombo_
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "use WDS Unattend Commandline Precedence"
        w.Switch = "/commandlineprecedence:"
        ' This item depends only on the /wdsunattend checkbox. It offers the shared yes/no choices
        ' after /commandlineprecedence:.
        w.DependencyPolicies = "/wdsunattend" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.ComboBox

        w.ComboBoxItems = yesNoCombO_
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w


        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Unattend File relative path"
        w.Switch = "/file:"
        ' The unattend file path depends on the /wdsunattend checkbox alone. The architecture item
        ' below in turn depends on this path.
        w.DependencyPolicies = "/wdsunattend" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.TextBox
        w.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Unattend file Architecture"
        w.Switch = "/architecture:"
        ' The first condition, /file:, is joined to /wdsunattend with
        ' ADD_DEPENDENT_ITEM_SEPARATOR, and the code "13" follows. Removing either switch from the
        ' string drops that condition.
        w.DependencyPolicies = "/file:" & ADD_DEPENDENT_ITEM_SEPARATOR & "/wdsunattend" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "13" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"

        w.InputControlType = InputControlTypeEnum.ComboBox

        IncrementComboIndex(True, True)

        setcomboboxdata(w.ComboBoxItems, "x86", "x86", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "IA64", "ia64", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "x64", "x64", IncrementComboIndex(False, False))
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w


        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "auto add policy"
        ' This checkbox heads the auto-add-policy group. Its six dependents (/policy:,
        ' /pollinterval:, /maxretry:, /message:, /approved:, /others:) each use code "1" and color
        ' group 3.
        w.Switch = "/autoaddpolicy"

        w.InputControlType = InputControlTypeEnum.CheckBox
        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy
        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "policy"
        ' This is the second item using /policy:, after the unattend one; the bind-policy group
        ' adds a third. All three share the switch text and differ only in DependencyPolicies and
        ' choices.
        w.Switch = "/policy:"
        w.DependencyPolicies = "/autoaddpolicy" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(True, True)

        setcomboboxdata(w.ComboBoxItems, "Admin Approval", "adminapproval", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "Disabled", "disabled", IncrementComboIndex(False, False))
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        ' The poll interval, retry count and retention periods are plain text boxes. Their units
        ' appear only in the display names (seconds or days), and no numeric check is made here.
        w.DisplayName = "auto add policy Poll Interval (seconds)"
        w.Switch = "/pollinterval:"
        w.DependencyPolicies = "/autoaddpolicy" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.TextBox
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w


        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Maximum Retries"
        w.Switch = "/maxretry:"
        w.DependencyPolicies = "/autoaddpolicy" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"

        w.InputControlType = InputControlTypeEnum.TextBox
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w


        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "client message"
        w.Switch = "/message:"
        w.DependencyPolicies = "/autoaddpolicy" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.TextBox
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "retention period for approved devices (days)"
        w.Switch = "/approved:"
        w.DependencyPolicies = "/autoaddpolicy" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.TextBox
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "retention period for unapproved devices  (days)"
        w.Switch = "/others:"
        w.DependencyPolicies = "/autoaddpolicy" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.TextBox
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Auto Add Settings"
        ' This checkbox heads the auto-add-settings group. All of its dependents use code "1" and
        ' color group 5, the same group as the new-machine OU items above.
        w.Switch = "/autoaddsettings"
        w.InputControlType = InputControlTypeEnum.CheckBox
        w.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy
        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Architecture"
        w.Switch = "/architecture:"
        w.DependencyPolicies = "/autoaddsettings" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.ComboBox
        w.IsRequired = True
        IncrementComboIndex(True, True)

        setcomboboxdata(w.ComboBoxItems, "x86", "x86", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "IA64", "ia64", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "x64", "x64", IncrementComboIndex(False, False))
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Boot Program relative path"
        ' The /bootprogram: and /bootimage: switch texts are reused here under /autoaddsettings.
        ' Any dependency string naming those switches, such as the boot-program architecture's,
        ' has the same text for both occurrences.
        w.Switch = "/bootprogram:"
        w.DependencyPolicies = "/autoaddsettings" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.TextBox
        w.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Wds Client Unattend file relative path"
        w.Switch = "/wdsclientunattend:"
        w.DependencyPolicies = "/autoaddsettings" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.TextBox
        w.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Referral Server name"
        w.Switch = "/referralserver:"
        w.DependencyPolicies = "/autoaddsettings" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"

        w.InputControlType = InputControlTypeEnum.TextBox
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Boot Image relative path"
        ' This boot-image path sets no BrowseDialogType, unlike the earlier boot-image path and
        ' the other relative-path items.
        w.Switch = "/bootimage:"
        w.DependencyPolicies = "/autoaddsettings" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.TextBox
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "give user rights to join device to domain"
        w.Switch = "/user:"
        w.DependencyPolicies = "/autoaddsettings" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.TextBox
        ' Users as the browse type lets the user pick an account for /user: instead of typing it.
        ' It is the only item here with that dialog type.
        w.BrowseDialogType = BrowseDialogTypeStruct.Users
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "joining rights to be assigned to user"
        w.Switch = "/joinrights:"
        w.DependencyPolicies = "/autoaddsettings" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(True, True)

        setcomboboxdata(w.ComboBoxItems, "administrator must reset the account before user can join computer to domain.", "joinonly", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "give full access to the user including the right to join computer to domain", "full", IncrementComboIndex(False, False))
        w.ConcatenateTextValueToPrevText = True

        w.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Join device to Domain during OS installation"
        w.Switch = "/joindomain:"
        w.DependencyPolicies = "/autoaddsettings" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.ComboBox
        ' This item builds its own Yes/No list with "yes" and "no" values instead of assigning
        ' yesNoCombO_, and sets no AutoQuote. Its entries are therefore separate from the shared
        ' list.
        IncrementComboIndex(True, True)
        setcomboboxdata(w.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "interface Binding Policy"
        ' This checkbox heads the interface-binding group. The policy choice and the add/remove
        ' choice depend on it directly; the address items depend on the add/remove item through
        ' its GUID.
        w.Switch = "/bindpolicy"
        w.InputControlType = InputControlTypeEnum.CheckBox
        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy
        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Policy"
        w.Switch = "/policy:"
        w.DependencyPolicies = "/bindpolicy" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(True, True)

        setcomboboxdata(w.ComboBoxItems, "include", "include", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "exclude", "exclude", IncrementComboIndex(False, False))
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        ' This item sets no Switch. Its chosen value, "/add" or "/remove", already starts with a
        ' slash and serves as the switch text itself. ForceTextValueColorToSwitchColor is set so
        ' that the value is drawn like a switch.
        w.DisplayName = "add / remove an interface from list"

        w.DependencyPolicies = "/bindpolicy" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        ' The GUID lets later items refer to this one. It is needed because this item has no
        ' switch for a dependency to name. The same text wrapped in braces appears in the address
        ' dependencies below.
        w.GUID = "0004 - 000001"
        w.InputControlType = InputControlTypeEnum.ComboBox
        ' Unlike the value items around it, this choice does not set
        ' ConcatenateTextValueToPrevText or AutoQuote.
        w.ForceTextValueColorToSwitchColor = True
        IncrementComboIndex(True, True)

        setcomboboxdata(w.ComboBoxItems, "add", "/add", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "remove", "/remove", IncrementComboIndex(False, False))

        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "interface Address"
        w.Switch = "/address:"
        ' Here the dependency names an item by its GUID in braces instead of by switch, followed
        ' by the same character, code "13" and separator used elsewhere. The braced text must
        ' match the GUID at the add/remove item exactly, spaces included.
        w.DependencyPolicies = "{0004 - 000001}" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "13" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.TextBox
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w


        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "interface Address Type"
        w.Switch = "/addresstype:"
        w.DependencyPolicies = "{0004 - 000001}" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "13" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.ComboBox
        ' The address-type value ("ip" or "mac") is drawn in switch color while still following
        ' /addresstype:. The other switch-colored value items are the add/remove choices, the IPv4
        ' source choice and the network profile choice.
        w.ForceTextValueColorToSwitchColor = True
        IncrementComboIndex(True, True)

        setcomboboxdata(w.ComboBoxItems, "IP Address", "ip", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "MAC Address", "mac", IncrementComboIndex(False, False))
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w


        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "server config Refresh Period (seconds)"
        ' This /refreshperiod: with seconds has no dependency. A second /refreshperiod:, in
        ' minutes, appears under /bcdrefreshpolicy and is distinguished only by its
        ' DependencyPolicies.
        w.Switch = "/refreshperiod:"
        w.InputControlType = InputControlTypeEnum.TextBox
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w


        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Banned GUID Policy"
        w.Switch = "/bannedguidpolicy"
        w.InputControlType = InputControlTypeEnum.CheckBox
        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy
        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "add / remove GUID"

        w.DependencyPolicies = "/bannedguidpolicy" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        ' This second GUID has a different suffix from the interface one. The GUID dependency
        ' below refers to this item and not to the interface add/remove choice, so the two
        ' suffixes must stay distinct.
        w.GUID = "0004 - 000002"
        w.InputControlType = InputControlTypeEnum.ComboBox
        ' Unlike the interface add/remove item, this choice is marked required. Once
        ' /bannedguidpolicy is checked, add or remove has to be chosen.
        w.IsRequired = True
        w.ForceTextValueColorToSwitchColor = True
        IncrementComboIndex(True, True)
        setcomboboxdata(w.ComboBoxItems, "add", "/add", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "remove", "/remove", IncrementComboIndex(False, False))

        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "GUID"
        w.Switch = "/guid:"
        ' The GUID text box depends on the banned-GUID add/remove item through its braced GUID,
        ' with code "13", as the interface address does.
        w.DependencyPolicies = "{0004 - 000002}" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "13" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.TextBox
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "BCD Refresh Policy"
        w.Switch = "/bcdrefreshpolicy"
        w.InputControlType = InputControlTypeEnum.CheckBox
        w.PermanentBgColor = globalItemGroup_6_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy
        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Enabled"
        w.Switch = "/enabled:"
        w.DependencyPolicies = "/bcdrefreshpolicy" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.ComboBox
        w.ComboBoxItems = yesNoCombO_
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_6_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Refresh Period (minutes)"
        w.Switch = "/refreshperiod:"
        ' The dependency pairs the value condition "/enabled:yes" with the /bcdrefreshpolicy
        ' checkbox. The string "/enabled:yes" has the same text whichever of the two /enabled:
        ' items is meant, and the /bcdrefreshpolicy part is what ties it to this group.
        w.DependencyPolicies = "/enabled:yes" & ADD_DEPENDENT_ITEM_SEPARATOR & "/bcdrefreshpolicy" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.TextBox
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_6_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Transport server configuration"
        w.Switch = "/transport"
        w.InputControlType = InputControlTypeEnum.CheckBox
        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy
        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "source of IPv4 addresses"
        ' The IPv4 source choice offers "dhcp" and "range". The value "range" must stay spelled as
        ' it is, because both address items below name "/obtainipv4from:range".
        w.Switch = "/obtainipv4from:"
        w.DependencyPolicies = "/transport" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.ComboBox
        w.ForceTextValueColorToSwitchColor = True
        IncrementComboIndex(True, True)

        setcomboboxdata(w.ComboBoxItems, "DHCP", "dhcp", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "range", "range", IncrementComboIndex(False, False))
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Starting IPv4 address"
        w.Switch = "/start:"
        ' The start and end addresses depend on the IPv4 source switch having the value range,
        ' using code "13". They do not name /transport directly.
        w.DependencyPolicies = "/obtainipv4from:range" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "13" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.TextBox
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w


        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Ending IPv4 address"
        w.Switch = "/end:"
        w.DependencyPolicies = "/obtainipv4from:range" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "13" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.TextBox
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w


        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Starting Port"
        w.Switch = "/startport:"
        ' The start port, end port and profile items depend directly on /transport with code "1",
        ' not on the IPv4 source choice.
        w.DependencyPolicies = "/transport" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.TextBox
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w


        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "Ending port"
        w.Switch = "/endport:"
        w.DependencyPolicies = "/transport" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.TextBox
        w.AutoQuote = True
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w


        w = InitializeMyCommandItem()
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        w.Index = ndx
        w.DisplayName = "network profile to be used"
        w.Switch = "/profile:"
        w.DependencyPolicies = "/transport" & BEGIN_EXISTENCE_OR_NONEXISTENCE_CHAR & "1" & VALUE_OF_DEPENDENT_ITEM_SEPARATOR & "2"
        w.InputControlType = InputControlTypeEnum.ComboBox
        w.ForceTextValueColorToSwitchColor = True
        IncrementComboIndex(True, True)

        ' Display texts and values are identical here, so the shown text is also what follows
        ' /profile:. The values keep their mixed case.
        setcomboboxdata(w.ComboBoxItems, "10Mbps", "10Mbps", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "100Mbps", "100Mbps", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "1Gbps", "1Gbps", IncrementComboIndex(False, False))
        setcomboboxdata(w.ComboBoxItems, "Custom", "Custom", IncrementComboIndex(False, False))
        w.ConcatenateTextValueToPrevText = True
        w.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        w.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = w

        ' The help item is made with New instead of InitializeMyCommandItem. It gets only the
        ' fields set below on top of the type's defaults, and it is not assigned to w.
        Dim wHelp As New MyCommandItem

        ' The help item takes the next index and syntax position like any other item, so it always
        ' sits last in the array.
        ndx = ndx + 1
        ndxSyntax = ndxSyntax + 1
        wHelp.Index = ndx
        wHelp.DisplayName = "Help"
        wHelp.Switch = "/?"
        ' Double-clicking this item runs the command directly. IsHelpItem marks it as the one item
        ' whose switch is /?.
        wHelp.ExecuteOnDBLClick = True
        wHelp.PermanentBgColor = globalHelpItemBackgroundColoR_
        wHelp.IsHelpItem = True
        wHelp.SyntaxPosition = ndxSyntax 'verbatim copy

        ReDim Preserve tp.Item(ndx)
        tp.Item(ndx) = wHelp

        ' ndx holds the zero-based index of the last stored item, which is the help item. Count is
        ' therefore one more than that, matching the array length after the final ReDim Preserve.
        tp.Count = ndx + 1

        ' The returned collection contains every item in the order the blocks appear. Because the
        ' array was grown one slot at a time with ReDim Preserve, no empty trailing slots are
        ' left.
        Return tp

    End Function


End Module
