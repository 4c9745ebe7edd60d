'the following contains "add interface" netsh RAS command data
Module Routing_DemandDial_Add_Interface
''' <summary>
''' Builds the parameter list for adding a demand-dial interface. The list holds name, type, host,
''' device, user and password, then help, seven items in all. The function's own name serves as the
''' result variable: its fields are set directly, its item array is grown one slot per parameter,
''' and it is returned at the end.
''' </summary>
Public Function InitializeNetshRoutingDemandDialAddInterfaceData() As MyCommandItemCollection

    ' The collection starts with no selected item (index -1). It is flagged as the end of a
    ' branch, with data taken from all items rather than only the selected one.
    InitializeNetshRoutingDemandDialAddInterfaceData.extractDataOfSelectedItemOnly = False
    InitializeNetshRoutingDemandDialAddInterfaceData.isEndOfBranch = True
    InitializeNetshRoutingDemandDialAddInterfaceData.currentlySelectedItemIndex = -1
    Dim mycrtItem As New MyCommandItem
    ' ii holds the last filled slot. Starting at -1 lets each block increment it before use, so
    ' the first parameter lands at index 0 and ii always equals the array's upper bound.
    Dim ii As Integer = -1
    ' The shared counter is advanced once per call, not once per parameter, and the local copy
    ' then counts upward from it. For example, if globalNextSyntaxPosition_ is 10 on entry, it
    ' becomes 11, the name item gets 12, type 13, host 14 and so on, up to help at 18.
    globalNextSyntaxPosition_ += 1
    Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_

    '-----------------------------------------------
    'interface name
    '-----------------------------------------------
    mycrtItem = InitializeMyCommandItem()
    ' Both counters move before the item is filled, so each item's Index and syntaxPosition follow
    ' the order in which the blocks appear.
    ii += 1
    currentSyntaxPosition += 1
    ' Index is kept equal to the array slot the item is about to be stored in, 0 for this first
    ' parameter.
    mycrtItem.Index = ii
    mycrtItem.DisplayName = "Interface name"
    mycrtItem.Switch = "name="
    ' The interface-name entries of the add, set credentials, set interface and set ppp lists all
    ' carry the same sharedValuesGroupIndex, 43, so they fall in one group. The delete list's name
    ' entry leaves it unset.
    mycrtItem.sharedValuesGroupIndex = 43
    mycrtItem.InputControlType = InputControlTypeEnum.TextBox
    ' Besides being a TextBox, the name field names a NicName browse dialog type, as every
    ' interface-name entry in this file does.
    mycrtItem.browseDialogType = BrowseDialogTypeStruct.NicName
    mycrtItem.isRequired = True
    mycrtItem.AutoQuote = True
    ' Every parameter item sets concatenateTextValueToPrevText and the help items never do. Each
    ' switch text already ends in "=", so a value can follow it without a separator.
    mycrtItem.concatenateTextValueToPrevText = True
    ' Parameters share the group-1 background colour, while help items use the separate help
    ' colour, so the two kinds stay visually apart.
    mycrtItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
    mycrtItem.syntaxPosition = currentSyntaxPosition
    ' ReDim Preserve grows the array to ii+1 slots while keeping the items already stored. Without
    ' Preserve, the parameters added so far would be lost. Here ii is 0, giving a one-slot array.
    ReDim Preserve InitializeNetshRoutingDemandDialAddInterfaceData.item(ii)
    InitializeNetshRoutingDemandDialAddInterfaceData.item(ii) = mycrtItem


    '-----------------------------------------------
    'interface type
    '-----------------------------------------------
    mycrtItem = InitializeMyCommandItem()
    ii += 1
    currentSyntaxPosition += 1
    mycrtItem.Index = ii
    mycrtItem.DisplayName = "Type"
    mycrtItem.Switch = "type="    'switch
    mycrtItem.InputControlType = InputControlTypeEnum.ComboBox
    ' Type is required and is picked from a fixed two-entry list instead of being typed.
    mycrtItem.isRequired = True
    ' IncrementComboIndex is called with both arguments True before any entry is added. Each
    ' SetComboBoxData call then takes its index from a further call with False arguments, which
    ' runs as the argument is evaluated, before SetComboBoxData itself.
    IncrementComboIndex(True, True)
    ' Each entry pairs a capitalised caption, such as "Dial up", with a lowercase token, such as
    ' "dialup".
    SetComboBoxData(mycrtItem.ComboBoxItems, "VPN", "vpn", IncrementComboIndex(False, False))
    SetComboBoxData(mycrtItem.ComboBoxItems, "Dial up", "dialup", IncrementComboIndex(False, False))
    mycrtItem.concatenateTextValueToPrevText = True
    mycrtItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
    mycrtItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialAddInterfaceData.item(ii)
    InitializeNetshRoutingDemandDialAddInterfaceData.item(ii) = mycrtItem

    '-----------------------------------------------
    'interface host name
    '-----------------------------------------------
    mycrtItem = InitializeMyCommandItem()
    ' Host is a required free-text field, and its caption says it takes either a host name or an
    ' IP address.
    ii += 1
    currentSyntaxPosition += 1
    mycrtItem.Index = ii
    mycrtItem.DisplayName = "host name/IP"
    mycrtItem.Switch = "host="
    mycrtItem.InputControlType = InputControlTypeEnum.TextBox
    mycrtItem.isRequired = True
    mycrtItem.AutoQuote = True
    mycrtItem.concatenateTextValueToPrevText = True
    mycrtItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
    mycrtItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialAddInterfaceData.item(ii)
    InitializeNetshRoutingDemandDialAddInterfaceData.item(ii) = mycrtItem

    '-----------------------------------------------
    'device to be used
    '-----------------------------------------------
    mycrtItem = InitializeMyCommandItem()
    ii += 1
    currentSyntaxPosition += 1
    mycrtItem.Index = ii
    ' The device name is typed in as required free text. Unlike the interface name, it names no
    ' browse dialog type.
    mycrtItem.DisplayName = "Device"
    mycrtItem.Switch = "device="
    mycrtItem.InputControlType = InputControlTypeEnum.TextBox
    mycrtItem.isRequired = True
    mycrtItem.AutoQuote = True
    mycrtItem.concatenateTextValueToPrevText = True
    mycrtItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
    mycrtItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialAddInterfaceData.item(ii)
    InitializeNetshRoutingDemandDialAddInterfaceData.item(ii) = mycrtItem

    '-----------------------------------------------
    'dial out user credentials
    '-----------------------------------------------
    mycrtItem = InitializeMyCommandItem()
    ii += 1
    currentSyntaxPosition += 1
    mycrtItem.Index = ii
    ' The user field reuses the "user=" switch that the set credentials command also uses, but it
    ' is captioned as dial-out credentials here.
    mycrtItem.DisplayName = "dial out user credentials"
    mycrtItem.Switch = "user="
    mycrtItem.InputControlType = InputControlTypeEnum.TextBox
    mycrtItem.isRequired = True
    mycrtItem.AutoQuote = True
    mycrtItem.concatenateTextValueToPrevText = True
    mycrtItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
    mycrtItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialAddInterfaceData.item(ii)
    InitializeNetshRoutingDemandDialAddInterfaceData.item(ii) = mycrtItem


    '-----------------------------------------------
    'dial out password
    '-----------------------------------------------
    mycrtItem = InitializeMyCommandItem()
    ii += 1
    currentSyntaxPosition += 1
    mycrtItem.Index = ii
    mycrtItem.DisplayName = "Password"
    mycrtItem.Switch = "password="
    mycrtItem.InputControlType = InputControlTypeEnum.TextBox
    mycrtItem.isRequired = True
    ' The password sets isPassword and, unlike the text fields before it, leaves AutoQuote unset.
    mycrtItem.isPassword = True
    mycrtItem.concatenateTextValueToPrevText = True
    mycrtItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
    mycrtItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialAddInterfaceData.item(ii)
    InitializeNetshRoutingDemandDialAddInterfaceData.item(ii) = mycrtItem


    '-----------------------------------------------
    'help
    '-----------------------------------------------
    'constructs the help item
    Dim helpItem As New MyCommandItem
    ' The help item is built with New instead of InitializeMyCommandItem, so it starts from the
    ' type's plain defaults rather than whatever that helper sets. It is appended last, so it
    ' takes the highest index and syntax position.
    ii += 1
    currentSyntaxPosition += 1
    helpItem.Index = ii
    helpItem.DisplayName = "Help"
    helpItem.Switch = "?"   'switch
    ' Help differs from the parameters in several ways. Its switch is "?", it runs on
    ' double-click, it is flagged isHelpItem and it sets no required, quoting or concatenation
    ' flags.
    helpItem.ExecuteOnDBLClick = True
    helpItem.permanentBgColor = globalHelpItemBackgroundColoR_
    helpItem.isHelpItem = True
    helpItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialAddInterfaceData.item(ii)
    InitializeNetshRoutingDemandDialAddInterfaceData.item(ii) = helpItem


    '-----------------------------------------------
    'number of elements
    '-----------------------------------------------
    InitializeNetshRoutingDemandDialAddInterfaceData.count = ii + 1

    ' count was set from ii+1 just above. ii ends at 6 after seven items, so count is 7 and
    ' matches the array length.
    Return InitializeNetshRoutingDemandDialAddInterfaceData
End Function
End Module

'the following contains "delete interface" netsh RAS command data
Module Routing_DemandDial_Delete_Interface
''' <summary>
''' Builds the list for deleting a demand-dial interface. It holds only the interface name and the
''' help item, so ii ends at 1 and count at 2.
''' </summary>
Public Function InitializeNetshRoutingDemandDialDeleteInterfaceData() As MyCommandItemCollection

    InitializeNetshRoutingDemandDialDeleteInterfaceData.extractDataOfSelectedItemOnly = False
    InitializeNetshRoutingDemandDialDeleteInterfaceData.isEndOfBranch = True
    InitializeNetshRoutingDemandDialDeleteInterfaceData.currentlySelectedItemIndex = -1
    Dim mycrtItem As New MyCommandItem
    Dim ii As Integer = -1
    'syntax position useful for sorting command's switches (the proper order of command parameters) by syntax
    globalNextSyntaxPosition_ += 1
    ' With only two items, positions run from the advanced global value plus 1 for name to plus 2
    ' for help. If the counter was 30 on entry, those are 32 and 33.
    Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_

    '-----------------------------------------------
    'interface name
    '-----------------------------------------------
    mycrtItem = InitializeMyCommandItem()
    ' The name entry matches the add command's required, quoted, NicName-browsable field except
    ' for the missing group index.
    ii += 1
    currentSyntaxPosition += 1
    mycrtItem.Index = ii
    mycrtItem.DisplayName = "Interface name"
    mycrtItem.Switch = "name="
    mycrtItem.InputControlType = InputControlTypeEnum.TextBox
    mycrtItem.browseDialogType = BrowseDialogTypeStruct.NicName
    mycrtItem.isRequired = True
    mycrtItem.AutoQuote = True
    mycrtItem.concatenateTextValueToPrevText = True
    mycrtItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
    mycrtItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialDeleteInterfaceData.item(ii)
    InitializeNetshRoutingDemandDialDeleteInterfaceData.item(ii) = mycrtItem

    '-----------------------------------------------
    'help
    '-----------------------------------------------
    'constructs the help item
    Dim helpItem As New MyCommandItem
    ' Help lands in slot 1 here, directly after the single parameter.
    ii += 1
    currentSyntaxPosition += 1
    helpItem.Index = ii
    helpItem.DisplayName = "Help"
    helpItem.Switch = "?"   'switch
    helpItem.ExecuteOnDBLClick = True
    helpItem.permanentBgColor = globalHelpItemBackgroundColoR_
    helpItem.isHelpItem = True
    helpItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialDeleteInterfaceData.item(ii)
    InitializeNetshRoutingDemandDialDeleteInterfaceData.item(ii) = helpItem


    '-----------------------------------------------
    'number of elements
    '-----------------------------------------------
    InitializeNetshRoutingDemandDialDeleteInterfaceData.count = ii + 1

    ' The array has two slots (0 and 1) and count is 2.
    Return InitializeNetshRoutingDemandDialDeleteInterfaceData
End Function
End Module

'the following contains "set creditals" netsh RAS command data
Module Routing_DemandDial_Set_Credentials
''' <summary>
''' Builds the list for setting the stored credentials of a demand-dial interface. It holds name,
''' user, password and help, four items, with the three parameters all required.
''' </summary>
Public Function InitializeNetshRoutingDemandDialSetCredentialsData() As MyCommandItemCollection

    InitializeNetshRoutingDemandDialSetCredentialsData.extractDataOfSelectedItemOnly = False
    InitializeNetshRoutingDemandDialSetCredentialsData.isEndOfBranch = True
    InitializeNetshRoutingDemandDialSetCredentialsData.currentlySelectedItemIndex = -1
    Dim mycrtItem As New MyCommandItem
    Dim ii As Integer = -1
    'syntax position useful for sorting command's switches (the proper order of command parameters) by syntax
    globalNextSyntaxPosition_ += 1
    ' Positions run from the advanced global value plus 1 for name to plus 4 for help.
    Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_

    '-----------------------------------------------
    'interface name
    '-----------------------------------------------
    mycrtItem = InitializeMyCommandItem()
    ii += 1
    currentSyntaxPosition += 1
    mycrtItem.Index = ii
    mycrtItem.DisplayName = "Interface name"
    mycrtItem.Switch = "name="
    mycrtItem.sharedValuesGroupIndex = 43
    mycrtItem.InputControlType = InputControlTypeEnum.TextBox
    mycrtItem.browseDialogType = BrowseDialogTypeStruct.NicName
    mycrtItem.isRequired = True
    mycrtItem.AutoQuote = True
    mycrtItem.concatenateTextValueToPrevText = True
    mycrtItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
    mycrtItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialSetCredentialsData.item(ii)
    InitializeNetshRoutingDemandDialSetCredentialsData.item(ii) = mycrtItem

    '-----------------------------------------------
    'User name
    '-----------------------------------------------
    mycrtItem = InitializeMyCommandItem()
    ii += 1
    currentSyntaxPosition += 1
    mycrtItem.Index = ii
    ' Same "user=" switch as the add command's dial-out user, but captioned "user credentials".
    mycrtItem.DisplayName = "user credentials"
    mycrtItem.Switch = "user="
    mycrtItem.InputControlType = InputControlTypeEnum.TextBox
    mycrtItem.isRequired = True
    mycrtItem.AutoQuote = True
    mycrtItem.concatenateTextValueToPrevText = True
    mycrtItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
    mycrtItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialSetCredentialsData.item(ii)
    InitializeNetshRoutingDemandDialSetCredentialsData.item(ii) = mycrtItem


    '-----------------------------------------------
    'Password
    '-----------------------------------------------
    mycrtItem = InitializeMyCommandItem()
    ii += 1
    currentSyntaxPosition += 1
    mycrtItem.Index = ii
    mycrtItem.DisplayName = "Password"
    mycrtItem.Switch = "password="
    mycrtItem.InputControlType = InputControlTypeEnum.TextBox
    ' As in the add command, the password is required, marked isPassword and has no AutoQuote.
    mycrtItem.isRequired = True
    mycrtItem.isPassword = True
    mycrtItem.concatenateTextValueToPrevText = True
    mycrtItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
    mycrtItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialSetCredentialsData.item(ii)
    InitializeNetshRoutingDemandDialSetCredentialsData.item(ii) = mycrtItem

    '-----------------------------------------------
    'help
    '-----------------------------------------------
    'constructs the help item
    Dim helpItem As New MyCommandItem
    ' Help takes slot 3, after name, user and password.
    ii += 1
    currentSyntaxPosition += 1
    helpItem.Index = ii
    helpItem.DisplayName = "Help"
    helpItem.Switch = "?"   'switch
    helpItem.ExecuteOnDBLClick = True
    helpItem.permanentBgColor = globalHelpItemBackgroundColoR_
    helpItem.isHelpItem = True
    helpItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialSetCredentialsData.item(ii)
    InitializeNetshRoutingDemandDialSetCredentialsData.item(ii) = helpItem


    '-----------------------------------------------
    'number of elements
    '-----------------------------------------------
    InitializeNetshRoutingDemandDialSetCredentialsData.count = ii + 1

    ' ii ends at 3, so count is 4.
    Return InitializeNetshRoutingDemandDialSetCredentialsData
End Function
End Module

'the following contains "set interface" netsh RAS command data
Module Routing_DemandDial_Set_Interface
''' <summary>
''' Builds the list for changing a demand-dial interface: eleven parameters plus help, twelve items.
''' Only name, host and device set isRequired. The eight later parameters do not set it.
''' </summary>
Public Function InitializeNetshRoutingDemandDialSetInterfaceData() As MyCommandItemCollection

    InitializeNetshRoutingDemandDialSetInterfaceData.extractDataOfSelectedItemOnly = False
    InitializeNetshRoutingDemandDialSetInterfaceData.isEndOfBranch = True
    InitializeNetshRoutingDemandDialSetInterfaceData.currentlySelectedItemIndex = -1
    Dim mycrtItem As New MyCommandItem
    Dim ii As Integer = -1
    'syntax position useful for sorting command's switches (the proper order of command parameters) by syntax
    globalNextSyntaxPosition_ += 1
    ' Positions run from the advanced global value plus 1 for name to plus 12 for help, in the
    ' order the blocks appear.
    Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_

    '-----------------------------------------------
    'interface name
    '-----------------------------------------------
    mycrtItem = InitializeMyCommandItem()
    ii += 1
    currentSyntaxPosition += 1
    mycrtItem.Index = ii
    mycrtItem.DisplayName = "Interface name"
    mycrtItem.Switch = "name="
    mycrtItem.sharedValuesGroupIndex = 43
    mycrtItem.InputControlType = InputControlTypeEnum.TextBox
    mycrtItem.browseDialogType = BrowseDialogTypeStruct.NicName
    mycrtItem.isRequired = True
    mycrtItem.AutoQuote = True
    mycrtItem.concatenateTextValueToPrevText = True
    mycrtItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
    mycrtItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialSetInterfaceData.item(ii)
    InitializeNetshRoutingDemandDialSetInterfaceData.item(ii) = mycrtItem

    '-----------------------------------------------
    'interface host name
    '-----------------------------------------------
    mycrtItem = InitializeMyCommandItem()
    ii += 1
    currentSyntaxPosition += 1
    mycrtItem.Index = ii
    mycrtItem.DisplayName = "host name/IP"
    mycrtItem.Switch = "host="
    mycrtItem.InputControlType = InputControlTypeEnum.TextBox
    mycrtItem.isRequired = True
    mycrtItem.AutoQuote = True
    mycrtItem.concatenateTextValueToPrevText = True
    mycrtItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
    mycrtItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialSetInterfaceData.item(ii)
    InitializeNetshRoutingDemandDialSetInterfaceData.item(ii) = mycrtItem

    '-----------------------------------------------
    'device to be used
    '-----------------------------------------------
    mycrtItem = InitializeMyCommandItem()
    ii += 1
    currentSyntaxPosition += 1
    mycrtItem.Index = ii
    mycrtItem.DisplayName = "Device"
    mycrtItem.Switch = "device="
    mycrtItem.InputControlType = InputControlTypeEnum.TextBox
    mycrtItem.isRequired = True
    mycrtItem.AutoQuote = True
    mycrtItem.concatenateTextValueToPrevText = True
    mycrtItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
    mycrtItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialSetInterfaceData.item(ii)
    InitializeNetshRoutingDemandDialSetInterfaceData.item(ii) = mycrtItem

    '-----------------------------------------------
    'connection type
    '-----------------------------------------------
    mycrtItem = InitializeMyCommandItem()
    ii += 1
    currentSyntaxPosition += 1
    mycrtItem.Index = ii
    mycrtItem.DisplayName = "connection type"
    mycrtItem.Switch = "conntype="
    ' The connection type offers persistent or dd. Unlike the add command's type field, it does
    ' not set isRequired.
    mycrtItem.InputControlType = InputControlTypeEnum.ComboBox
    ' Same index sequence as the other built-in lists: one call with True arguments, then one call
    ' with False arguments per entry.
    IncrementComboIndex(True, True)
    SetComboBoxData(mycrtItem.ComboBoxItems, "Persistent", "persistent", IncrementComboIndex(False, False))
    SetComboBoxData(mycrtItem.ComboBoxItems, "DD", "dd", IncrementComboIndex(False, False))
    mycrtItem.concatenateTextValueToPrevText = True
    mycrtItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
    mycrtItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialSetInterfaceData.item(ii)
    InitializeNetshRoutingDemandDialSetInterfaceData.item(ii) = mycrtItem

    '-----------------------------------------------
    'idle timeout  (optional)
    '-----------------------------------------------
    mycrtItem = InitializeMyCommandItem()
    ' Caption gives idle timeout in minutes. The value is free text and, like the other timing
    ' fields, sets AutoQuote.
    ii += 1
    currentSyntaxPosition += 1
    mycrtItem.Index = ii
    mycrtItem.DisplayName = "idle timeout (minutes)"
    mycrtItem.Switch = "idletime="
    mycrtItem.InputControlType = InputControlTypeEnum.TextBox
    mycrtItem.AutoQuote = True
    mycrtItem.concatenateTextValueToPrevText = True
    mycrtItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
    mycrtItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialSetInterfaceData.item(ii)
    InitializeNetshRoutingDemandDialSetInterfaceData.item(ii) = mycrtItem

    '-----------------------------------------------
    'redial attempts  (optional)
    '-----------------------------------------------
    mycrtItem = InitializeMyCommandItem()
    ii += 1
    currentSyntaxPosition += 1
    mycrtItem.Index = ii
    mycrtItem.DisplayName = "redial attempts"
    ' The redial attempt count is entered as free text with no list of choices.
    mycrtItem.Switch = "redialatt="
    mycrtItem.InputControlType = InputControlTypeEnum.TextBox
    mycrtItem.AutoQuote = True
    mycrtItem.concatenateTextValueToPrevText = True
    mycrtItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
    mycrtItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialSetInterfaceData.item(ii)
    InitializeNetshRoutingDemandDialSetInterfaceData.item(ii) = mycrtItem

    '-----------------------------------------------
    'redial intervals  (optional)
    '-----------------------------------------------
    mycrtItem = InitializeMyCommandItem()
    ii += 1
    currentSyntaxPosition += 1
    mycrtItem.Index = ii
    ' Caption gives the redial interval in seconds, unlike idletime, which is in minutes.
    mycrtItem.DisplayName = "redial interval (seconds)"
    mycrtItem.Switch = "redialinterval="
    mycrtItem.InputControlType = InputControlTypeEnum.TextBox
    mycrtItem.AutoQuote = True
    mycrtItem.concatenateTextValueToPrevText = True
    mycrtItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
    mycrtItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialSetInterfaceData.item(ii)
    InitializeNetshRoutingDemandDialSetInterfaceData.item(ii) = mycrtItem


    '-----------------------------------------------
    'interface callback enabled state  (optional)
    '-----------------------------------------------
    mycrtItem = InitializeMyCommandItem()
    ii += 1
    currentSyntaxPosition += 1
    mycrtItem.Index = ii
    mycrtItem.DisplayName = "call back"
    mycrtItem.Switch = "callback="
    mycrtItem.InputControlType = InputControlTypeEnum.ComboBox
    mycrtItem.AutoQuote = True
    ' Call back assigns the shared enabledDisabledCombo_ list instead of adding entries. The admin
    ' entry below and the lcp and swc entries of set ppp do the same.
    mycrtItem.ComboBoxItems = enabledDisabledCombo_
    mycrtItem.concatenateTextValueToPrevText = True
    mycrtItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
    mycrtItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialSetInterfaceData.item(ii)
    InitializeNetshRoutingDemandDialSetInterfaceData.item(ii) = mycrtItem

    '-----------------------------------------------
    'redial restrictions  (optional)
    '-----------------------------------------------
    mycrtItem = InitializeMyCommandItem()
    ii += 1
    currentSyntaxPosition += 1
    mycrtItem.Index = ii
    mycrtItem.DisplayName = "restriction times"
    ' Restriction times are free text. No format for the value is set in this list.
    mycrtItem.Switch = "restrictions="
    mycrtItem.InputControlType = InputControlTypeEnum.TextBox
    mycrtItem.AutoQuote = True
    mycrtItem.concatenateTextValueToPrevText = True
    mycrtItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
    mycrtItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialSetInterfaceData.item(ii)
    InitializeNetshRoutingDemandDialSetInterfaceData.item(ii) = mycrtItem

    '-----------------------------------------------
    'interface state  (optional)
    '-----------------------------------------------
    mycrtItem = InitializeMyCommandItem()
    ii += 1
    currentSyntaxPosition += 1
    mycrtItem.Index = ii
    mycrtItem.DisplayName = "interface enabled state"
    mycrtItem.Switch = "admin="
    mycrtItem.InputControlType = InputControlTypeEnum.ComboBox
    mycrtItem.AutoQuote = True
    ' Admin enabled state uses the same shared enabled/disabled list as callback.
    mycrtItem.ComboBoxItems = enabledDisabledCombo_
    mycrtItem.concatenateTextValueToPrevText = True
    mycrtItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
    mycrtItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialSetInterfaceData.item(ii)
    InitializeNetshRoutingDemandDialSetInterfaceData.item(ii) = mycrtItem

    '-----------------------------------------------
    'interface connection state  (optional)
    '-----------------------------------------------
    mycrtItem = InitializeMyCommandItem()
    ii += 1
    currentSyntaxPosition += 1
    mycrtItem.Index = ii
    mycrtItem.DisplayName = "interface connection state"
    mycrtItem.Switch = "connstate="
    mycrtItem.InputControlType = InputControlTypeEnum.ComboBox
    ' Connection state builds its own connect/disconnect list through the same index sequence. It
    ' is the last parameter before help.
    IncrementComboIndex(True, True)
    SetComboBoxData(mycrtItem.ComboBoxItems, "Connect", "connect", IncrementComboIndex(False, False))
    SetComboBoxData(mycrtItem.ComboBoxItems, "Disconnect", "disconnect", IncrementComboIndex(False, False))
    mycrtItem.concatenateTextValueToPrevText = True
    mycrtItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
    mycrtItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialSetInterfaceData.item(ii)
    InitializeNetshRoutingDemandDialSetInterfaceData.item(ii) = mycrtItem

    '-----------------------------------------------
    'help
    '-----------------------------------------------
    'constructs the help item
    Dim helpItem As New MyCommandItem
    ' Help takes slot 11, after the eleven parameters.
    ii += 1
    currentSyntaxPosition += 1
    helpItem.Index = ii
    helpItem.DisplayName = "Help"
    helpItem.Switch = "?"   'switch
    helpItem.ExecuteOnDBLClick = True
    helpItem.permanentBgColor = globalHelpItemBackgroundColoR_
    helpItem.isHelpItem = True
    helpItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialSetInterfaceData.item(ii)
    InitializeNetshRoutingDemandDialSetInterfaceData.item(ii) = helpItem


    '-----------------------------------------------
    'number of elements
    '-----------------------------------------------
    InitializeNetshRoutingDemandDialSetInterfaceData.count = ii + 1

    ' ii ends at 11, so count is 12.
    Return InitializeNetshRoutingDemandDialSetInterfaceData
End Function
End Module

'the following contains "set ppp" netsh RAS command data
Module Routing_DemandDial_Set_PPP
''' <summary>
''' Builds the PPP option list for a demand-dial interface: name, lcp, swc, multi and help, five
''' items. Only the name sets isRequired.
''' </summary>
Public Function InitializeNetshRoutingDemandDialSetPPPData() As MyCommandItemCollection

    InitializeNetshRoutingDemandDialSetPPPData.extractDataOfSelectedItemOnly = False
    InitializeNetshRoutingDemandDialSetPPPData.isEndOfBranch = True
    InitializeNetshRoutingDemandDialSetPPPData.currentlySelectedItemIndex = -1
    Dim mycrtItem As New MyCommandItem
    Dim ii As Integer = -1
    'syntax position useful for sorting command's switches (the proper order of command parameters) by syntax
    globalNextSyntaxPosition_ += 1
    ' Positions run from the advanced global value plus 1 for name to plus 5 for help.
    Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_

    '-----------------------------------------------
    'interface name
    '-----------------------------------------------
    mycrtItem = InitializeMyCommandItem()
    ii += 1
    currentSyntaxPosition += 1
    mycrtItem.Index = ii
    mycrtItem.DisplayName = "Interface name"
    mycrtItem.Switch = "name="
    mycrtItem.sharedValuesGroupIndex = 43
    mycrtItem.InputControlType = InputControlTypeEnum.TextBox
    mycrtItem.browseDialogType = BrowseDialogTypeStruct.NicName
    mycrtItem.isRequired = True
    mycrtItem.AutoQuote = True
    mycrtItem.concatenateTextValueToPrevText = True
    mycrtItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
    mycrtItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialSetPPPData.item(ii)
    InitializeNetshRoutingDemandDialSetPPPData.item(ii) = mycrtItem

    '-----------------------------------------------
    'lcp extensions  (optional)
    '-----------------------------------------------
    mycrtItem = InitializeMyCommandItem()
    ii += 1
    currentSyntaxPosition += 1
    mycrtItem.Index = ii
    mycrtItem.DisplayName = "LCP extensions"
    mycrtItem.Switch = "lcp="
    mycrtItem.InputControlType = InputControlTypeEnum.ComboBox
    mycrtItem.AutoQuote = True
    ' LCP extensions take their choices from the shared enabledDisabledCombo_ list and set
    ' AutoQuote.
    mycrtItem.ComboBoxItems = enabledDisabledCombo_
    mycrtItem.concatenateTextValueToPrevText = True
    mycrtItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
    mycrtItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialSetPPPData.item(ii)
    InitializeNetshRoutingDemandDialSetPPPData.item(ii) = mycrtItem

    '-----------------------------------------------
    'software compression  (optional)
    '-----------------------------------------------
    mycrtItem = InitializeMyCommandItem()
    ii += 1
    currentSyntaxPosition += 1
    mycrtItem.Index = ii
    mycrtItem.DisplayName = "software compression"
    mycrtItem.Switch = "swc="
    mycrtItem.InputControlType = InputControlTypeEnum.ComboBox
    mycrtItem.AutoQuote = True
    ' Software compression follows the same pattern as lcp: shared list plus AutoQuote.
    mycrtItem.ComboBoxItems = enabledDisabledCombo_
    mycrtItem.concatenateTextValueToPrevText = True
    mycrtItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
    mycrtItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialSetPPPData.item(ii)
    InitializeNetshRoutingDemandDialSetPPPData.item(ii) = mycrtItem

    '-----------------------------------------------
    'negotiate multi-link  (optional)
    '-----------------------------------------------
    mycrtItem = InitializeMyCommandItem()
    ii += 1
    currentSyntaxPosition += 1
    mycrtItem.Index = ii
    mycrtItem.DisplayName = "negotiate multilink"
    ' Multilink builds its own Enabled/Disabled entries through the index sequence and does not
    ' set AutoQuote. The lcp and swc entries instead assign enabledDisabledCombo_ and set it.
    mycrtItem.Switch = "multi="
    mycrtItem.InputControlType = InputControlTypeEnum.ComboBox
    IncrementComboIndex(True, True)
    SetComboBoxData(mycrtItem.ComboBoxItems, "Enabled", "enabled", IncrementComboIndex(False, False))
    SetComboBoxData(mycrtItem.ComboBoxItems, "Disabled", "disabled", IncrementComboIndex(False, False))
    mycrtItem.concatenateTextValueToPrevText = True
    mycrtItem.permanentBgColor = globalItemGroup_1_BackgroundColoR_
    mycrtItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialSetPPPData.item(ii)
    InitializeNetshRoutingDemandDialSetPPPData.item(ii) = mycrtItem

    '-----------------------------------------------
    'help
    '-----------------------------------------------
    'constructs the help item
    Dim helpItem As New MyCommandItem
    ' Help takes slot 4, after the four parameters.
    ii += 1
    currentSyntaxPosition += 1
    helpItem.Index = ii
    helpItem.DisplayName = "Help"
    helpItem.Switch = "?"   'switch
    helpItem.ExecuteOnDBLClick = True
    helpItem.permanentBgColor = globalHelpItemBackgroundColoR_
    helpItem.isHelpItem = True
    helpItem.syntaxPosition = currentSyntaxPosition
    ReDim Preserve InitializeNetshRoutingDemandDialSetPPPData.item(ii)
    InitializeNetshRoutingDemandDialSetPPPData.item(ii) = helpItem


    '-----------------------------------------------
    'number of elements
    '-----------------------------------------------
    InitializeNetshRoutingDemandDialSetPPPData.count = ii + 1

    ' ii ends at 4, so count is 5 and matches the array length.
    Return InitializeNetshRoutingDemandDialSetPPPData
End Function
End Module
