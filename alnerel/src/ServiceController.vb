' Builds the input-form descriptions for the sc config, sc control and sc create commands, with
' one builder function per module, each returning a MyCommandItemCollection. Every builder follows
' the same pattern. It sets the collection flags and derives a base syntax position from the
' shared global globalNextSyntaxPosition_. It then appends items one at a time, growing the Item
' array with ReDim Preserve and giving each item an Index equal to its array slot and a rising
' SyntaxPosition. Items without a Switch are positional; the rest carry an sc switch ending in an
' equals sign, and fixed choices get combo entries filled through IncrementComboIndex and
' SetComboBoxData. Each list ends with a Help item, and Count is set last, to one more than the
' final index.
Imports System
Imports alnerel.Functions

''' <summary>
''' Builds the field list for sc config, whose command items match the create builder below except
''' that binPath comes after the error item and the service type combo has one more entry.
''' </summary>
Module ServiceController_Config
#Region "ServiceController_Config"
    ''' <summary>
    ''' fills a MyCommandItemCollection for sc config and returns it.
    ''' ONLY CHANGE CODE IN MODULE IF COMMAND SYNTAX DIFFERS
    ''' </summary>
    ''' <returns>MyCommandItemCollection </returns>
    Public Function InitializeServiceControllerConfigData() As MyCommandItemCollection
        ' The instance created here is replaced by InitializeMyCommandItem before any use, so
        ' every item added below starts from that helper's result rather than from this New.
        Dim item As New MyCommandItem
        Dim collection As New MyCommandItemCollection
        ' Collection flags are set the same way in all three builders; CurrentlySelectedItemIndex
        ' is -1, which matches no array slot since slots start at 0.
        With collection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With

        ' Starts one below zero because every item block increments before use, so the first item
        ' lands in slot 0 and the final value is the last slot, which the Count line relies on.
        Dim itemIndex As Integer = -1

        ' Lowers the shared global by two and writes it back, so the change persists for every
        ' later caller; only the local copy rises per item. With G as the global's value on entry,
        ' the base becomes G-2, the server name item gets G-1 and the service name G+1.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ - 2
        Dim nextSyntaxPosition As Integer = globalNextSyntaxPosition_
        '' header items 
        '    sc config ( add after create )
        '    config will change configuration values in the registry and the Service Control Manager (SCM) database.

        ''*** NOTE  Switches must be entered with an equals sign ( = ) between the switch and the value. For example, type= own.
        '''*** NOTE sc config is console command that runs immediately, not from a batch file. ( other than in a Windows Command Window )

#Region "config items"

        '    * lanmanserver = Server
        '	lanmanworkstation =  Workstation
        'tlntsvr = Telnet
        '	seclogon = Secondary Logon$
        'mcagent = Microsoft Client for NetWare

        '''*** NOTE The first of the two command items below should precede the second.

        '''*** NOTE The first of the two command items below should precede the items that follow the two.
        item = InitializeMyCommandItem()
        ' Each item block repeats the same steps in this order: fetch a fresh item, bump itemIndex
        ' and nextSyntaxPosition, fill the fields, then grow the array and store the item.
        ' Skipping the bump would overwrite the previous slot and reuse its syntax position.
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            ' Index always equals the array slot the item is stored in, because both come from the
            ' same itemIndex value.
            .Index = itemIndex
            .DisplayName = "Server Name"
            .SharedValuesGroupIndex = 57
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            ' Trace: base G-2 plus one gives G-1 here, the lowest syntax position in this list.
            .SyntaxPosition = nextSyntaxPosition
        End With
        ' ReDim Preserve resizes Item to upper bound itemIndex, so the array grows by exactly one
        ' slot per item and keeps the items already stored; it must run before the assignment, or
        ' slot itemIndex would not exist yet.
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        ' This extra increment, plus the usual one two lines down, leaves a gap: the service name
        ' item gets G+1, and position G goes to no item in this list.
        nextSyntaxPosition = nextSyntaxPosition + 1
        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "service name"
            ' The server name and service name items carry the same SharedValuesGroupIndex
            ' numbers, 57 and 58, in all three builders.
            .SharedValuesGroupIndex = 58
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            ' The server name uses the group 2 background; this item and every later command item
            ' use group 1, and the Help item uses its own colour.
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "service type"
            ' The switch text ends in the equals sign, matching the note above that sc wants the
            ' switch and value joined by =; positional items such as the two names carry no Switch
            ' at all.
            .Switch = "type="
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .AutoQuote = True

            ' IncrementComboIndex is called once with (True, True) and its result is discarded
            ' before any entry is added. Each SetComboBoxData call then takes its index argument
            ' from a (False, False) call, and the same sequence is repeated for every combo list
            ' built in this file.
            IncrementComboIndex(True, True)
            ' Each entry pairs a readable description with the keyword sc expects after the
            ' switch, here own.
            SetComboBoxData(.ComboBoxItems, "service that runs in its own process", "own", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "service that runs as a shared process", "share", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "driver", "kernel", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "file system driver", "filesys", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "file system-recognized driver that identifies file systems used on the computer", "rec", IncrementComboIndex(False, False))
            ' The adapt entry appears only in this config list; the create builder offers the
            ' other six type values.
            SetComboBoxData(.ComboBoxItems, "adapter driver that identifies hardware devices such as keyboards, mice, and disk drives", "adapt", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "service that can interact with the desktop, receiving input from users", "interact", IncrementComboIndex(False, False))

            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' SyntaxPosition is assigned from the already incremented local, so with base G-2 this
            ' type item gets G+2.
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "service start type"
            .Switch = "start="
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .AutoQuote = True

            ' Start types get six entries, from boot to delayed-auto, added in the same way after
            ' a fresh (True, True) call.
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "load by the boot loader", "boot", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "start during kernel initialization", "System", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "automatically start each time the computer is restarted", "auto", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "start manually", "demand", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "cannot be started (disabled)", "disabled", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "start automatically a short time after other auto services are started", "delayed-auto", IncrementComboIndex(False, False))

            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "startup error severity during boot time"
            .Switch = "error="
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .AutoQuote = True

            ' Descriptions and keywords for error severity are the same words, so each entry shows
            ' and passes the same text.
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "normal", "normal", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "severe", "severe", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "critical", "critical", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "ignore", "ignore", IncrementComboIndex(False, False))

            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "path to service binary file"
            ' binPath comes after error= here, whereas the create builder puts it right after the
            ' service name; with base G-2 it takes slot 5 and position G+5 in this list.
            .Switch = "binPath="
            .InputControlType = InputControlTypeEnum.TextBox
            ' In this list only the binPath item sets BrowseDialogType, so it is the one field
            ' with a FileOpen dialog attached.
            .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "Load Order Group name"
            .Switch = "group="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item


        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "obtain a TagID from the CreateService call"
            .Switch = "tag="
            ' Unlike the other choice items, this one takes the yesNoCombO_ list directly instead
            ' of building entries, so no IncrementComboIndex or SetComboBoxData calls are made for
            ' it.
            .ComboBoxItems = yesNoCombO_
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item


        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "services or groups that must start before this service"
            .Switch = "depend="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "account in which service will run / Windows driver object in which driver will run"
            .Switch = "obj="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "descriptive name for the service"
            .Switch = "displayname="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item


        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "password"
            .Switch = "password="
            .InputControlType = InputControlTypeEnum.TextBox
            ' In the config and create lists, IsPassword is set on this item alone.
            .IsPassword = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

#End Region
#Region "HelpItem"
        ''' build help item & any other extra item here if required

        Dim helpItem As New MyCommandItem
        ' The Help item is built with New instead of InitializeMyCommandItem and gets no Switch or
        ' input type, only ExecuteOnDBLClick and IsHelpItem. It takes the next index and position,
        ' so with base G-2 it lands in slot 12 at position G+12.
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With helpItem
            .Index = itemIndex
            .DisplayName = "Help"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = helpItem
#End Region
        ' Count is derived from the last index rather than counted, so it equals the array length
        ' only because every block added exactly one slot; here itemIndex is 12 and Count becomes
        ' 13.
        collection.Count = itemIndex + 1

        ' Assigning to the function name sets the return value; the collection is handed back as
        ' filled, with no further checks.
        InitializeServiceControllerConfigData = collection
    End Function
#End Region
End Module


''' <summary>
''' Builds the field list for sc control: server name, service name and a control keyword, followed
''' by Help, giving four items in slots 0 to 3.
''' </summary>
Module ServiceController_Control

#Region "ServiceController_Control"
    ''' <summary>
    ''' fills a MyCommandItemCollection for sc control and returns it.
    ''' ONLY CHANGE CODE IN MODULE IF COMMAND SYNTAX DIFFERS
    ''' </summary>
    ''' <returns>MyCommandItemCollection </returns>
    Public Function InitializeServiceControllerControlData() As MyCommandItemCollection
        Dim item As New MyCommandItem
        Dim collection As New MyCommandItemCollection
        With collection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With

        Dim itemIndex As Integer = -1

        ' Same adjustment of the shared global as in the config builder: the global drops by two
        ' and stays lowered, and this list starts from the new value.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ - 2
        Dim nextSyntaxPosition As Integer = globalNextSyntaxPosition_

#Region "control items"

        '''*** NOTE The first of the two command items below should precede the second.

        '''*** NOTE The first of the two command items below should precede the items that follow the two.
        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "Server Name"
            .SharedValuesGroupIndex = 57
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        ' Same gap as in config: with base G-2 the server name gets G-1 and the service name G+1,
        ' leaving G unused.
        nextSyntaxPosition = nextSyntaxPosition + 1
        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "service name"
            .SharedValuesGroupIndex = 58
            .InputControlType = InputControlTypeEnum.TextBox
            ' Only this list sets IsRequired, here on the service name and on the control item;
            ' the config and create builders set it on no item.
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "control"

            ' The control item has no Switch, so like the two names it is positional; its combo
            ' holds five keywords for param change and net bind actions, and with base G-2 it
            ' takes position G+2.
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .IsRequired = True
            .AutoQuote = True

            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "param change", "paramchange", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "net bind add", "netbindadd", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "net bind remove", "netbindremove", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "net bind enable", "netbindenable", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "net bind disable", "netbinddisable", IncrementComboIndex(False, False))

            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item
#End Region
#Region "HelpItem"
        ''' build help item & any other extra item here if required

        Dim helpItem As New MyCommandItem
        ' Help takes slot 3 and position G+3 in this list.
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With helpItem
            .Index = itemIndex
            .DisplayName = "Help"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = helpItem
#End Region
        ' itemIndex ends at 3, so Count is 4.
        collection.Count = itemIndex + 1

        InitializeServiceControllerControlData = collection
    End Function
#End Region

End Module

''' <summary>
''' Builds the field list for sc create, with the same twelve command items as config minus the
''' adapt type choice, and with binPath placed directly after the service name.
''' </summary>
Module ServiceController_Create

#Region "ServiceController_Create"
    ''' <summary>
    ''' fills a MyCommandItemCollection for sc create and returns it.
    ''' ONLY CHANGE CODE IN MODULE IF COMMAND SYNTAX DIFFERS
    ''' </summary>
    ''' <returns>MyCommandItemCollection </returns>
    Public Function InitializeServiceControllerCreateData() As MyCommandItemCollection
        Dim item As New MyCommandItem
        Dim collection As New MyCommandItemCollection
        With collection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With

        Dim itemIndex As Integer = -1

        ' Same step on the shared global as in the other builders; calling config, control and
        ' create in turn lowers it by six in total.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ - 2
        Dim nextSyntaxPosition As Integer = globalNextSyntaxPosition_

        ''*** NOTE  Switches must be entered with an equals sign ( = ) between the switch and the value. For example, type= own.

#Region "create items"

        '''*** NOTE The first of the two command items below should precede the second.

        '''*** NOTE The first of the two command items below should precede the items that follow the two.
        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "Server Name"
            .SharedValuesGroupIndex = 57
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        ' As in the other builders, this extra step makes the service name take position G+1 and
        ' leaves G to no item.
        nextSyntaxPosition = nextSyntaxPosition + 1
        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "service name"
            .SharedValuesGroupIndex = 58
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item
        ' binPath follows the service name directly, taking slot 2 and, with base G-2, position
        ' G+2, ahead of every other switch item in this list.
        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "path to service binary file"
            .Switch = "binPath="
            .InputControlType = InputControlTypeEnum.TextBox
            .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "service type"
            .Switch = "type="
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .AutoQuote = True

            ' The type list here has six entries ending with interact, without the adapt entry the
            ' config list has before it.
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "service that runs in its own process", "own", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "service that runs as a shared process", "share", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "driver", "kernel", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "file system driver", "filesys", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "file system-recognized driver that identifies file systems used on the computer", "rec", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "service that can interact with the desktop, receiving input from users", "interact", IncrementComboIndex(False, False))

            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "service start type"
            .Switch = "start="
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .AutoQuote = True

            ' The start type combo is built with the same six entries and the same index sequence
            ' as in config.
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "load by the boot loader", "boot", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "start during kernel initialization", "System", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "automatically start each time the computer is restarted", "auto", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "start manually", "demand", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "cannot be started (disabled)", "disabled", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "start automatically a short time after other auto services are started", "delayed-auto", IncrementComboIndex(False, False))

            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "startup error severity during boot time"
            .Switch = "error="
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .AutoQuote = True

            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "normal", "normal", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "severe", "severe", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "critical", "critical", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "ignore", "ignore", IncrementComboIndex(False, False))

            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "Load Order Group name"
            .Switch = "group="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item


        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "obtain a TagID from the CreateService call"
            .Switch = "tag="
            ' Reuses the yesNoCombO_ list, like the config tag item, rather than adding entries of
            ' its own.
            .ComboBoxItems = yesNoCombO_
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item


        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "services or groups that must start before this service"
            .Switch = "depend="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "account in which service will run / Windows driver object in which driver will run"
            .Switch = "obj="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "descriptive name for the service"
            .Switch = "displayname="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item


        item = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With item
            .Index = itemIndex
            .DisplayName = "password"
            .Switch = "password="
            .InputControlType = InputControlTypeEnum.TextBox
            .IsPassword = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

#End Region
#Region "HelpItem"
        ''' build help item & any other extra item here if required

        Dim helpItem As New MyCommandItem
        ' Help lands in slot 12 at position G+12, the same slot and offset as in config, since
        ' both lists have twelve items before it.
        itemIndex = itemIndex + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With helpItem
            .Index = itemIndex
            .DisplayName = "Help"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = helpItem
#End Region
        ' Count is 13, one more than the final itemIndex of 12.
        collection.Count = itemIndex + 1

        ' Returns the filled collection by assigning it to the function name, as the other two
        ' builders do.
        InitializeServiceControllerCreateData = collection
    End Function
#End Region

End Module
