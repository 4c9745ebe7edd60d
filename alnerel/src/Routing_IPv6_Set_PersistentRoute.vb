' Builds the parameter list for "netsh routing ipv6 set persistentroute". It holds six keyword=
' items (destination, prefix length, interface name, next hop, protocol, metric) plus a help item,
' appended one at a time to a growing array. Each item takes its index from Cntr and its syntax
' position from a local counter seeded from globalNextSyntaxPosition_, so the order of the blocks
' fixes both orders. The global itself is raised only once; InitializeNetshRoutingIPv6SetData puts
' it back between siblings.
Option Strict Off
Option Explicit On
Module Routing_IPv6_Set_PersistentRoute
	
    Function InitializeNetshRoutingIPv6SetPersistentRouteData() As MyCommandItemCollection
        Dim Cntr As Integer
        Dim NextSyntaxPosition As Integer
        Dim MyItems As MyCommandItemCollection

        ' Cntr starts at -1, so the first Cntr += 1 gives index 0. The seven items end at index 6,
        ' with Count 7.
        Cntr = -1
        MyItems.ExtractDataOfSelectedItemOnly = False
        ' Leaf settings: IsEndOfBranch is True and ExtractDataOfSelectedItemOnly is False, the
        ' opposite of the Set menu that links to this builder.
        MyItems.IsEndOfBranch = True
        MyItems.CurrentlySelectedItemIndex = -1

        ' These extra lines below are required only if you arrange the text boxes
        ' into GroupBox controls by selective addition of their colors
        ' using the command: globalItemGroup_X_BackgroundColoR_ = "ColorString"
        ' Otherwise it is completely optional. If you put all controls into just one
        ' group you won't need these extra lines and the globalNextSyntaxPosition_
        ' incrementing by 1 in the begining of the function below as well.

        Dim MyItemAt0 As MyCommandItem

        ' The global is raised once for this level, and the local copy is raised before each item.
        ' If the global arrives as 7, it becomes 8 and the items take positions 9 through 15,
        ' while the global stays 8 on return.
        globalNextSyntaxPosition_ += 1
        NextSyntaxPosition = globalNextSyntaxPosition_


        MyItemAt0 = InitializeMyCommandItem()
        Cntr += 1
        NextSyntaxPosition += 1

        MyItemAt0.Index = Cntr
        MyItemAt0.DisplayName = "Destination Address"
        MyItemAt0.Switch = "dest="
        MyItemAt0.InputControlType = InputControlTypeEnum.TextBox
        MyItemAt0.IsRequired = True
        MyItemAt0.AutoQuote = True
        MyItemAt0.ConcatenateTextValueToPrevText = True
        MyItemAt0.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItemAt0.SyntaxPosition = NextSyntaxPosition

        ' ReDim Preserve adds one slot and keeps the earlier items. Cntr, Index and the slot used
        ' must stay equal, or items would land over one another or out of order.
        ReDim Preserve MyItems.Item(Cntr)
        MyItems.Item(Cntr) = MyItemAt0

        MyItemAt0 = InitializeMyCommandItem()
        Cntr += 1
        NextSyntaxPosition += 1

        MyItemAt0.Index = Cntr
        MyItemAt0.DisplayName = "Prefix Length"
        MyItemAt0.Switch = "prefixlength="
        MyItemAt0.InputControlType = InputControlTypeEnum.TextBox
        MyItemAt0.IsRequired = True
        MyItemAt0.AutoQuote = True
        MyItemAt0.ConcatenateTextValueToPrevText = True
        MyItemAt0.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItemAt0.SyntaxPosition = NextSyntaxPosition

        ReDim Preserve MyItems.Item(Cntr)
        MyItems.Item(Cntr) = MyItemAt0

        MyItemAt0 = InitializeMyCommandItem()
        Cntr += 1
        NextSyntaxPosition += 1

        MyItemAt0.Index = Cntr
        MyItemAt0.DisplayName = "Interface Name"
        MyItemAt0.Switch = "name="
        ' Group index 43 matches the interface-name items in the IPX add-filter and IPv6 show
        ' builders.
        MyItemAt0.SharedValuesGroupIndex = 43
        MyItemAt0.InputControlType = InputControlTypeEnum.TextBox
        MyItemAt0.BrowseDialogType = BrowseDialogTypeStruct.NicName
        MyItemAt0.IsRequired = True
        MyItemAt0.AutoQuote = True
        MyItemAt0.ConcatenateTextValueToPrevText = True
        MyItemAt0.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItemAt0.SyntaxPosition = NextSyntaxPosition

        ReDim Preserve MyItems.Item(Cntr)
        MyItems.Item(Cntr) = MyItemAt0

        MyItemAt0 = InitializeMyCommandItem()
        Cntr += 1
        NextSyntaxPosition += 1

        MyItemAt0.Index = Cntr
        MyItemAt0.DisplayName = "Next Hop Address"
        MyItemAt0.Switch = "nhop="
        ' Next hop, protocol and metric set no IsRequired, unlike the first three items.
        MyItemAt0.InputControlType = InputControlTypeEnum.TextBox
        MyItemAt0.AutoQuote = True
        MyItemAt0.ConcatenateTextValueToPrevText = True
        MyItemAt0.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItemAt0.SyntaxPosition = NextSyntaxPosition

        ReDim Preserve MyItems.Item(Cntr)
        MyItems.Item(Cntr) = MyItemAt0

        MyItemAt0 = InitializeMyCommandItem()
        Cntr += 1
        NextSyntaxPosition += 1

        MyItemAt0.Index = Cntr
        MyItemAt0.DisplayName = "Protocol"
        MyItemAt0.Switch = "proto="
        MyItemAt0.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' The combo list is filled through shared helpers. One IncrementComboIndex(True, True)
        ' call comes first, and then each SetComboBoxData call takes its slot argument from
        ' IncrementComboIndex(False, False). New choices belong after that first call.
        IncrementComboIndex(True, True)
        SetComboBoxData(MyItemAt0.ComboBoxItems, "Trigger Demand-Dial connection (default)", "static", IncrementComboIndex(False, False))
        SetComboBoxData(MyItemAt0.ComboBoxItems, "Do not trigger Demand-Dial connection", "nondod", IncrementComboIndex(False, False))
        ' Unlike the text-box items, Protocol sets no AutoQuote; its two choices are the keywords
        ' static and nondod.
        MyItemAt0.ConcatenateTextValueToPrevText = True
        MyItemAt0.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItemAt0.SyntaxPosition = NextSyntaxPosition

        ReDim Preserve MyItems.Item(Cntr)
        MyItems.Item(Cntr) = MyItemAt0

        MyItemAt0 = InitializeMyCommandItem()
        Cntr += 1
        NextSyntaxPosition += 1

        MyItemAt0.Index = Cntr
        MyItemAt0.DisplayName = "Route Metric"
        MyItemAt0.Switch = "metric="
        MyItemAt0.InputControlType = InputControlTypeEnum.TextBox
        MyItemAt0.AutoQuote = True
        MyItemAt0.ConcatenateTextValueToPrevText = True
        MyItemAt0.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItemAt0.SyntaxPosition = NextSyntaxPosition

        ReDim Preserve MyItems.Item(Cntr)
        MyItems.Item(Cntr) = MyItemAt0


        'Help option
        Dim myItem As MyCommandItem = New MyCommandItem
        ' The help item is created with New MyCommandItem instead of InitializeMyCommandItem() and
        ' takes the last index, 6, and the last position.
        Cntr += 1
        NextSyntaxPosition += 1

        myItem.Index = Cntr
        myItem.DisplayName = "Help"
        myItem.Switch = "?"
        myItem.ExecuteOnDBLClick = True
        myItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        myItem.IsHelpItem = True
        myItem.SyntaxPosition = NextSyntaxPosition

        ReDim Preserve MyItems.Item(Cntr)
        MyItems.Item(Cntr) = myItem

        ' Count is set from Cntr only once, after the last append, so it equals the number of
        ' slots filled.
        MyItems.Count = Cntr + 1
        InitializeNetshRoutingIPv6SetPersistentRouteData = MyItems
    End Function
End Module
