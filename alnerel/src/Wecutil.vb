''' <summary>
''' Builds and returns one command node that describes the arguments of the wecutil event-collector
''' tool: one MyCommandItem per argument, followed by a Help item, in the order they appear in the
''' syntax. Each block takes a fresh item from InitializeMyCommandItem, gives it the next array
''' index and the next syntax position, and fills its display, input-control and dependency fields.
''' It then grows CurrentNode.Item by one slot and stores the item there. Items refer to each other
''' by GUID strings and switch text inside DependencyPolicies and ExclusiveList, and most policies
''' test the Command combo at GUID 0005-000001. The function reads the shared globals
''' globalItemGroup_1_BackgroundColoR_, globalHelpItemBackgroundColoR_ and trueFalseCombO_, and
''' advances globalNextSyntaxPosition_ by one.
''' </summary>
Module Wecutil
#Region "  -Wevtutil transcriptions-"

#Region "  wevtutil commands"
    ''' <summary>
    ''' The returned node holds 37 items at indices 0 to 36, with the Command combo at 0 and Help at
    ''' 36.
    ''' </summary>
    Function InitializeWecutilData() As MyCommandItemCollection
        Dim CurrentNode As New MyCommandItemCollection
        CurrentNode.ExtractDataOfSelectedItemOnly = False
        CurrentNode.IsEndOfBranch = True
        ' -1 is below the first stored index, 0, so on return this field names none of the items
        ' built below.
        CurrentNode.CurrentlySelectedItemIndex = -1

        Dim newItem As New MyCommandItem

        ' Every block increments this before using it, so the first item lands at 0 and the value
        ' always equals the index of the last stored item.
        Dim newIndex As Integer = -1
        ' The global moves forward once for the whole node, not once per item; the items count up
        ' from a local copy. Example: on entry at 10 the global becomes 11, Command gets position
        ' 12 and Help gets 48.
        globalNextSyntaxPosition_ += 1

        Dim newSyntaxPosition As Integer = globalNextSyntaxPosition_

#Region "   Command   "
        ' Every block follows the same order: new item, bump newIndex and newSyntaxPosition, set
        ' fields, ReDim Preserve to newIndex, store. Dropping the newIndex increment would ReDim
        ' to the same bound and overwrite the previous item.
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "Command"
        ' Dependency clauses further down append this GUID to a verb, as in
        ' "get-subscription{0005-000001}", so changing it means editing every such clause.
        newItem.GUID = "0005-000001"
        newItem.ForceTextValueColorToSwitchColor = True

        newItem.InputControlType = InputControlTypeEnum.ComboBox
        newItem.IsRequired = True

        ' This call comes before the first entry of each combo list in this file that is built
        ' with SetComboBoxData, and its return value is discarded. Keep it ahead of the per-entry
        ' calls that follow.
        IncrementComboIndex(True, True)

        ' Each entry's index is the return value of IncrementComboIndex(, False), evaluated as the
        ' call runs, so entries get indices in line order and moving a line changes its index. The
        ' second string is the verb that dependency clauses below match, such as set-subscription
        ' or quick-config.
        SetComboBoxData(newItem.ComboBoxItems, "List existent subscriptions", "enum-subscription", IncrementComboIndex(, False))
        SetComboBoxData(newItem.ComboBoxItems, "Get subscription configuration", "get-subscription", IncrementComboIndex(, False))
        SetComboBoxData(newItem.ComboBoxItems, "Get subscription runtime status", "get-subscriptionruntimestatus", IncrementComboIndex(, False))
        SetComboBoxData(newItem.ComboBoxItems, "Set subscription configuration", "set-subscription", IncrementComboIndex(, False))
        SetComboBoxData(newItem.ComboBoxItems, "Create a remote subscription", "create-subscription", IncrementComboIndex(, False))
        SetComboBoxData(newItem.ComboBoxItems, "Delete a subscription and unsubscribe from all event sources", "delete-subscription", IncrementComboIndex(, False))
        SetComboBoxData(newItem.ComboBoxItems, "Retry subscription request to an inactive subscription", "retry-subscription", IncrementComboIndex(, False))
        SetComboBoxData(newItem.ComboBoxItems, "Configure the Windows Event Collector service", "quick-config", IncrementComboIndex(, False))

        ' Only the Command item in this node sets IncludeInHelpSyntax.
        newItem.IncludeInHelpSyntax = True

        ' Every item except Help uses this same group background colour.
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition
        ' ReDim Preserve keeps items 0 to newIndex-1 and raises the upper bound to newIndex, which
        ' leaves room for exactly this item.
        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   Subscription ID   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "Subscription ID"
        newItem.GUID = "0005-000002"
        ' This list names the /c: switch of the configuration-file item, and that item's list
        ' names this one by its DisplayName between dashes, so the two exclude each other.
        newItem.ExclusiveList = "/c:-"
        ' Clauses are comma-separated. The first five pair a verb with the Command GUID, tying the
        ' item to get-subscription, retry-subscription, get-subscriptionruntimestatus,
        ' delete-subscription and set-subscription; enum-subscription, create-subscription and
        ' quick-config are in no clause. The last clause names the configuration-file item by
        ' GUID, with a suffix that differs from the verb clauses.
        newItem.DependencyPolicies = "get-subscription{0005-000001}^1~2,retry-subscription{0005-000001}^1~2,get-subscriptionruntimestatus{0005-000001}^1~2,delete-subscription{0005-000001}^1~2,set-subscription{0005-000001}^1~2,{0005-000003}^4~0"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        ' With no Switch, only its SyntaxPosition (one after Command) sets where this value sits
        ' relative to the other items.
        newItem.IsRequired = True
        newItem.AutoQuote = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition
        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   subscription configuraiton file   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "subscription configuraiton file"
        newItem.Switch = "/c:"
        ' Subscription ID and Common user name reference this item, one by GUID and the other by
        ' its /c: switch.
        newItem.GUID = "0005-000003"
        newItem.ExclusiveList = "-Subscription ID-"
        ' This item is reachable only with set-subscription, and it carries a GUID clause back to
        ' Subscription ID, which mirrors the clause on that item.
        newItem.DependencyPolicies = "set-subscription{0005-000001}^1~2,{0005-000002}^4~0"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        newItem.IsRequired = True
        newItem.AutoQuote = True
        ' Standard file-dialog filter form "description|pattern", which limits the FileOpen
        ' browser to .xml files.
        newItem.FileFilterString = "XML  files(*.xml)|*.xml"

        ' Every item whose switch ends in a colon sets this flag. The /aes and /res checkboxes,
        ' Help and the switchless items (Command, Subscription ID, the create configuration file
        ' and event source machines) leave it unset.
        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   configuraiton file   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "configuraiton file"
        newItem.GUID = "0005-000006"
        ' This is a second configuration-file argument with no switch and its own GUID, used only
        ' with create-subscription.
        newItem.DependencyPolicies = "create-subscription{0005-000001}^1~2"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        newItem.IsRequired = True
        newItem.AutoQuote = True
        newItem.FileFilterString = "XML  files(*.xml)|*.xml"

        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   common user name   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "common user name"
        newItem.Switch = "/cun:"
        ' Either configuration-file item enables this: the set-subscription file by its /c:
        ' switch, and the create-subscription file by GUID 0005-000006 because it has no switch.
        newItem.DependencyPolicies = "/c:^1~2,{0005-000006}^1~2"

        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.AutoQuote = True

        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   common user password   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "common user password"
        newItem.Switch = "/cup:"
        ' The user-name item has no GUID, so it is referenced by its /cun: switch text.
        newItem.DependencyPolicies = "/cun:^1~2"

        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.AutoQuote = True
        ' IsPassword is set only here and on /up:.
        newItem.IsPassword = True
        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   Enable / disable  subscription   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "Enable / disable  subscription"
        newItem.Switch = "/e:"
        ' "+" joins two references in one clause: Subscription ID by GUID and the set-subscription
        ' verb on the Command item. This exact string is repeated on fifteen items, from /e: to
        ' /ct:, so an edit to it has to be repeated on all of them.
        newItem.DependencyPolicies = "{0005-000002}+set-subscription{0005-000001}^1~2"

        newItem.InputControlType = InputControlTypeEnum.ComboBox

        ' Four items share trueFalseCombO_ (/e:, /ree:, /ese: and quiet), so these items make no
        ' IncrementComboIndex calls.
        newItem.ComboBoxItems = trueFalseCombO_
        newItem.AutoQuote = True
        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   description   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "description"
        newItem.Switch = "/d:"
        newItem.DependencyPolicies = "{0005-000002}+set-subscription{0005-000001}^1~2"

        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.AutoQuote = True

        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   expiration time   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "expiration time"
        newItem.Switch = "/ex:"
        newItem.DependencyPolicies = "{0005-000002}+set-subscription{0005-000001}^1~2"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.AutoQuote = True


        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   URI- string    "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "URI- string"
        newItem.Switch = "/uri:"
        newItem.DependencyPolicies = "{0005-000002}+set-subscription{0005-000001}^1~2"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.AutoQuote = True

        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   Configuration Mode   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "Configuration Mode"
        ' Of this item's list, the four delivery items below test only the value custom, through
        ' this GUID.
        newItem.GUID = "0005-000004"
        newItem.Switch = "/cm:"

        newItem.DependencyPolicies = "{0005-000002}+set-subscription{0005-000001}^1~2"
        newItem.InputControlType = InputControlTypeEnum.ComboBox

        ' This list starts fresh with the (True, True) call, just as the Command list did.
        IncrementComboIndex(True, True)

        SetComboBoxData(newItem.ComboBoxItems, "Normal", "normal", IncrementComboIndex(, False))
        SetComboBoxData(newItem.ComboBoxItems, "Custom", "custom", IncrementComboIndex(, False))
        SetComboBoxData(newItem.ComboBoxItems, "MinLatency", "minlatency", IncrementComboIndex(, False))
        SetComboBoxData(newItem.ComboBoxItems, "MinBandwidth", "minbandwidth", IncrementComboIndex(, False))

        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   Delivery Mode   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "Delivery Mode"
        newItem.Switch = "/dm:"
        ' The clause pairs the /cm: switch, the list value custom and GUID 0005-000004. /dm:,
        ' /dmi:, /hi: and /dmlt: carry the same clause, so renaming the custom value must be
        ' mirrored in all four.
        newItem.DependencyPolicies = "/cm:custom{0005-000004}^1~2"
        newItem.InputControlType = InputControlTypeEnum.ComboBox

        IncrementComboIndex(True, True)

        SetComboBoxData(newItem.ComboBoxItems, "push", "push", IncrementComboIndex(, False))
        SetComboBoxData(newItem.ComboBoxItems, "pull", "pull", IncrementComboIndex(, False))

        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   Delivery Max Items   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "Delivery Max Items"
        newItem.Switch = "/dmi:"
        ' This uses the same custom-mode clause as Delivery Mode, so it is tied to the same
        ' Configuration Mode choice.
        newItem.DependencyPolicies = "/cm:custom{0005-000004}^1~2"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.AutoQuote = True

        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   Heartbeat Interval   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "Heartbeat Interval"
        newItem.Switch = "/hi:"
        ' The heartbeat value is typed freely and auto-quoted; nothing here checks that it is a
        ' number.
        newItem.DependencyPolicies = "/cm:custom{0005-000004}^1~2"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.AutoQuote = True

        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   Delivery Max Latency Time   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "Delivery Max Latency Time"
        newItem.Switch = "/dmlt:"
        ' This is the last of the four items that depend on Configuration Mode being custom.
        newItem.DependencyPolicies = "/cm:custom{0005-000004}^1~2"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.AutoQuote = True

        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   query   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "query"
        newItem.Switch = "/q:"
        ' GUID 0005-000007 lets Dialect name this item without using "/q:", which the quiet item
        ' further down also carries.
        newItem.GUID = "0005-000007"
        newItem.DependencyPolicies = "{0005-000002}+set-subscription{0005-000001}^1~2"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.AutoQuote = True

        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   Dialect   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "Dialect"
        newItem.Switch = "/dia:"
        ' The dependency names query by GUID rather than by switch, because two items in this node
        ' use the /q: switch.
        newItem.DependencyPolicies = "{0005-000007}^1~2"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.AutoQuote = True

        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   Content Format   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "Content Format"
        ' Locale reads this GUID, together with the value renderedtext, to tie itself to this
        ' combo.
        newItem.GUID = "0005-000005"
        newItem.Switch = "/cf:"
        newItem.DependencyPolicies = "{0005-000002}+set-subscription{0005-000001}^1~2"
        newItem.InputControlType = InputControlTypeEnum.ComboBox

        IncrementComboIndex(True, True)

        SetComboBoxData(newItem.ComboBoxItems, "events", "events", IncrementComboIndex(, False))
        SetComboBoxData(newItem.ComboBoxItems, "Rendered Text", "renderedtext", IncrementComboIndex(, False))

        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   Locale   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "Locale"
        newItem.Switch = "/l:"
        ' Only the renderedtext choice of Content Format is named; no clause mentions the events
        ' value.
        newItem.DependencyPolicies = "/cf:renderedtext{0005-000005}^1~2"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.AutoQuote = True

        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   Read Existing Events   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "Read Existing Events"
        newItem.Switch = "/ree:"
        newItem.DependencyPolicies = "{0005-000002}+set-subscription{0005-000001}^1~2"

        newItem.InputControlType = InputControlTypeEnum.ComboBox

        ' This reuses the shared true/false list instead of building one with SetComboBoxData.
        newItem.ComboBoxItems = trueFalseCombO_
        newItem.AutoQuote = True

        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   Log File   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "Log File"
        newItem.Switch = "/lf:"
        newItem.DependencyPolicies = "{0005-000002}+set-subscription{0005-000001}^1~2"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        ' /lf: names the local event log that stores the forwarded events, not a file, so there
        ' is nothing to browse for.
        newItem.BrowseDialogType = BrowseDialogTypeStruct.None
        newItem.AutoQuote = True
        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   publisher name   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "publisher name"
        newItem.Switch = "/pn:"
        newItem.DependencyPolicies = "{0005-000002}+set-subscription{0005-000001}^1~2"

        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.AutoQuote = True

        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   Transport Name   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "Transport Name"
        newItem.Switch = "/tn:"
        newItem.DependencyPolicies = "{0005-000002}+set-subscription{0005-000001}^1~2"
        newItem.InputControlType = InputControlTypeEnum.ComboBox

        IncrementComboIndex(True, True)

        ' The value strings are the same as the captions, so dependency clauses would match the
        ' lowercase words http and https.
        SetComboBoxData(newItem.ComboBoxItems, "http", "http", IncrementComboIndex(, False))
        SetComboBoxData(newItem.ComboBoxItems, "https", "https", IncrementComboIndex(, False))

        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   event source machine address   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "event source machine address"
        ' /ese:, /aes, /res and /un: depend on this switch text, so renaming it breaks four
        ' clauses.
        newItem.Switch = "/esa:"
        newItem.DependencyPolicies = "{0005-000002}+set-subscription{0005-000001}^1~2"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.AutoQuote = True


        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   Enable Event Source   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "Enable Event Source "
        newItem.Switch = "/ese:"
        ' This item depends only on the /esa: switch being present, not on the set-subscription
        ' verb, which /esa: already depends on.
        newItem.DependencyPolicies = "/esa:^1~2"
        newItem.InputControlType = InputControlTypeEnum.ComboBox

        newItem.ComboBoxItems = trueFalseCombO_
        newItem.AutoQuote = True

        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   Add Event Source   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "Add Event Source"
        ' Checkbox switch with no colon and no value, so the flag that pairs a value with its
        ' switch is left unset. Its ExclusiveList names /res, and /res names /aes back.
        newItem.Switch = "/aes"
        newItem.DependencyPolicies = "/esa:^1~2"
        newItem.ExclusiveList = "/res-"
        newItem.InputControlType = InputControlTypeEnum.CheckBox

        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   remove Event Source   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "remove Event Source"
        newItem.Switch = "/res"
        newItem.DependencyPolicies = "/esa:^1~2"
        ' This mirrors /aes, whose ExclusiveList names this switch, so only one of the pair can be
        ' chosen.
        newItem.ExclusiveList = "/aes-"
        newItem.InputControlType = InputControlTypeEnum.CheckBox

        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   user name    "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "user name"
        newItem.Switch = "/un:"
        newItem.DependencyPolicies = "/esa:^1~2"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        ' The Users browse dialog is used only on this item; the other browsable items use
        ' FileOpen.
        newItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        newItem.AutoQuote = True


        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   password   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "password"
        newItem.Switch = "/up:"
        ' This forms a chain: /up: needs /un:, which needs /esa:, which needs Subscription ID plus
        ' set-subscription.
        newItem.DependencyPolicies = "/un:^1~2"

        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.AutoQuote = True
        newItem.IsPassword = True
        newItem.ConcatenateTextValueToPrevText = True

        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   Transport Port   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "Transport Port"
        ' This is a free-text item and, like the others, is auto-quoted; its dependency clause is
        ' the shared set-subscription one.
        newItem.Switch = "/tp:"
        newItem.DependencyPolicies = "{0005-000002}+set-subscription{0005-000001}^1~2"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.AutoQuote = True


        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   Host Name   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "Host Name"
        newItem.Switch = "/hn:"
        newItem.DependencyPolicies = "{0005-000002}+set-subscription{0005-000001}^1~2"

        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.AutoQuote = True

        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   Credentials Type   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "Credentials Type"
        newItem.Switch = "/ct:"
        newItem.DependencyPolicies = "{0005-000002}+set-subscription{0005-000001}^1~2"
        newItem.InputControlType = InputControlTypeEnum.ComboBox

        IncrementComboIndex(True, True)

        ' Each value matches its caption except "local machine", whose value localmachine has no
        ' space.
        SetComboBoxData(newItem.ComboBoxItems, "default", "default", IncrementComboIndex(, False))
        SetComboBoxData(newItem.ComboBoxItems, "negotiate", "negotiate", IncrementComboIndex(, False))
        SetComboBoxData(newItem.ComboBoxItems, "digest", "digest", IncrementComboIndex(, False))
        SetComboBoxData(newItem.ComboBoxItems, "basic", "basic", IncrementComboIndex(, False))
        SetComboBoxData(newItem.ComboBoxItems, "local machine", "localmachine", IncrementComboIndex(, False))

        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   event source machines"
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "event source machines"
        ' There is no switch, so this is placed by SyntaxPosition alone. Only
        ' get-subscriptionruntimestatus and retry-subscription enable it.
        newItem.DependencyPolicies = "get-subscriptionruntimestatus{0005-000001}^1~2,retry-subscription{0005-000001}^1~2"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.AutoQuote = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   quiet ( no prompts )   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "quiet ( no prompts )"
        ' This shares the "/q:" switch with query. The two are kept apart by their clauses: this
        ' one names quick-config, and query names set-subscription.
        newItem.Switch = "/q:"
        newItem.DependencyPolicies = "quick-config{0005-000001}^1~2"

        newItem.InputControlType = InputControlTypeEnum.ComboBox

        newItem.ComboBoxItems = trueFalseCombO_
        newItem.AutoQuote = True

        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   output format   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "output format"
        newItem.Switch = "/f:"
        ' /f: and /u: are tied only to get-subscription.
        newItem.DependencyPolicies = "get-subscription{0005-000001}^1~2"

        newItem.InputControlType = InputControlTypeEnum.ComboBox

        IncrementComboIndex(True, True)

        SetComboBoxData(newItem.ComboBoxItems, "print output in XML", "xml", IncrementComboIndex(, False))
        ' The caption marks terse as the default, but no code in this file preselects it.
        SetComboBoxData(newItem.ComboBoxItems, "print value as name-value pairs (default)", "terse", IncrementComboIndex(, False))

        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   Display output in unicode   "
        newItem = InitializeMyCommandItem()
        newIndex += 1
        newSyntaxPosition += 1

        newItem.Index = newIndex
        newItem.DisplayName = "Display output in unicode"
        newItem.Switch = "/u:"
        newItem.DependencyPolicies = "get-subscription{0005-000001}^1~2"
        newItem.InputControlType = InputControlTypeEnum.ComboBox

        ' The true/false list is built here with its own entries instead of being set to
        ' trueFalseCombO_, so changes to the shared list do not reach this item.
        IncrementComboIndex(True, True)

        SetComboBoxData(newItem.ComboBoxItems, "true", "true", IncrementComboIndex(, False))
        SetComboBoxData(newItem.ComboBoxItems, "false", "false", IncrementComboIndex(, False))

        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = newSyntaxPosition

        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = newItem
#End Region

#Region "   Help   "
        ' This item is created with New rather than InitializeMyCommandItem, so it starts from the
        ' type's defaults. It is the only item that uses the help background and sets
        ' ExecuteOnDBLClick and IsHelpItem.
        Dim helpItem As New MyCommandItem
        newIndex += 1
        newSyntaxPosition += 1

        helpItem.Index = newIndex

        helpItem.DisplayName = "Help"
        helpItem.Switch = "-?"
        helpItem.ExecuteOnDBLClick = True
        helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_


        helpItem.IsHelpItem = True

        ' Help takes the last syntax position, one past "Display output in unicode".
        helpItem.SyntaxPosition = newSyntaxPosition
        ReDim Preserve CurrentNode.Item(newIndex)
        CurrentNode.Item(newIndex) = helpItem
#End Region

        ' Count is the last index plus one; with Help at 36 that gives 37. Blocks added before
        ' Help need no change here, as long as they increment newIndex.
        CurrentNode.Count = newIndex + 1

        ' Assigning to the function name sets the return value, which is the node built above.
        InitializeWecutilData = CurrentNode
    End Function

#End Region

#End Region
End Module
