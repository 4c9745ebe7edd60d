' Builds, for each of thirteen DiskRAID subcommands, a MyCommandItemCollection describing the
' inputs a user supplies: display name, input control type, optional switch text, optional combo
' entries, flags, background colour and a syntax position per item. Every builder runs the same
' sequence: set the collection flags, advance the shared globalNextSyntaxPosition_ once, then for
' each item take a starting item from InitializeMyCommandItem, give it the next 0-based index and
' next syntax position, grow the Item array by one with ReDim Preserve and store the item there.
' Count is written only once, after the last item, as last index plus one. Combo items get their
' entries from SetComboBoxData, with IncrementComboIndex called with (True, True) before a list
' and with (False, False) once per entry.
Option Explicit On

#Region "DiskRAID_Logout.vb"
''' <summary>
''' Produces the collection for the logout form: a single required text box for the initiator
''' adapter, written behind the "iadapter=" switch.
''' </summary>
Module DiskRAID_Logout
    ''' <summary>
    ''' The result has one item, so Count ends at 1 and the item's Index is 0.
    ''' </summary>
    Public Function InitializeDiskRAIDLogoutData() As MyCommandItemCollection
        Dim MyCommandItemCollectionOBJ As New MyCommandItemCollection
        Dim MyCommandItemOBJ As New MyCommandItem
        ' Starts at -1 so that the increment done before each item gives 0 to the first one; the
        ' same value is the Item array slot and the item's Index field.
        Dim intLocalIndex As Integer = -1

        'initialize fields of MyCommandItemCollectionOBJ
        MyCommandItemCollectionOBJ.ExtractDataOfSelectedItemOnly = False

        ' IsEndOfBranch is True in every builder here, and CurrentlySelectedItemIndex starts at
        ' -1, which lies outside the 0-based indices given to the items below.
        MyCommandItemCollectionOBJ.IsEndOfBranch = True
        MyCommandItemCollectionOBJ.CurrentlySelectedItemIndex = -1
        'declare local variables
        Dim intLocalSyntaxPosition As Integer
        'increment syntax position for new command
        globalNextSyntaxPosition_ += 1
        ' The shared counter is advanced once per call, however many items follow, and positions
        ' are then counted locally from it. Example: if globalNextSyntaxPosition_ is 10 on entry
        ' it becomes 11, and the only item here gets position 12.
        intLocalSyntaxPosition = globalNextSyntaxPosition_

        ' Fields not set below keep whatever the item returned by InitializeMyCommandItem carries.
        MyCommandItemOBJ = InitializeMyCommandItem()
        intLocalIndex += 1
        ' Incremented before use, so the first item's position is one past the shared counter.
        intLocalSyntaxPosition += 1

        'initialize MyCommandItem with index=
        MyCommandItemOBJ.Index = intLocalIndex
        MyCommandItemOBJ.DisplayName = "initiator adapter"
        ' The switch ends in "=" and ConcatenateTextValueToPrevText is set on the same item; this
        ' pairing recurs for every "name=" style switch in this file, while the "noerr" check
        ' boxes have neither the "=" nor the flag.
        MyCommandItemOBJ.Switch = "iadapter="
        MyCommandItemOBJ.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItemOBJ.IsRequired = True
        MyCommandItemOBJ.AutoQuote = True
        MyCommandItemOBJ.ConcatenateTextValueToPrevText = True
        MyCommandItemOBJ.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItemOBJ.SyntaxPosition = intLocalSyntaxPosition
        'copy MyCommandItemOBJ to MyCommandItemCollectionOBJ.Item array
        ReDim Preserve MyCommandItemCollectionOBJ.Item(intLocalIndex)
        ' The ReDim Preserve just above grew Item to intLocalIndex + 1 slots while keeping earlier
        ' entries, so this store lands in the new last slot.
        MyCommandItemCollectionOBJ.Item(intLocalIndex) = MyCommandItemOBJ
        ' Count is set only after the last item: the single item at index 0 gives Count 1.
        MyCommandItemCollectionOBJ.Count = intLocalIndex + 1

        Return MyCommandItemCollectionOBJ
    End Function
End Module
#End Region

#Region "DiskRAID_Maintenance.vb"
''' <summary>
''' Produces the three-item collection for the maintenance form: which object, which operation, and
''' an optional repeat count.
''' </summary>
Module DiskRAID_Maintenance
    ''' <summary>
    ''' Positions run from the shared counter plus one. Example: counter 20 on entry becomes 21; the
    ''' object, operation and count items get positions 22, 23 and 24, and Count ends at 3.
    ''' </summary>
    Public Function InitializeDiskRAIDMaintenanceData() As MyCommandItemCollection
        Dim MyCommandItemCollectionOBJ As New MyCommandItemCollection
        Dim MyCommandItemOBJ As New MyCommandItem
        Dim intLocalIndex As Integer = -1

        'initialize fields of MyCommandItemCollectionOBJ
        MyCommandItemCollectionOBJ.ExtractDataOfSelectedItemOnly = False

        MyCommandItemCollectionOBJ.IsEndOfBranch = True
        MyCommandItemCollectionOBJ.CurrentlySelectedItemIndex = -1
        'declare local variables
        Dim intLocalSyntaxPosition As Integer
        'increment syntax position for new command
        globalNextSyntaxPosition_ += 1
        intLocalSyntaxPosition = globalNextSyntaxPosition_

        MyCommandItemOBJ = InitializeMyCommandItem()
        intLocalIndex += 1
        intLocalSyntaxPosition += 1

        'initialize MyCommandItem with index=
        MyCommandItemOBJ.Index = intLocalIndex
        MyCommandItemOBJ.DisplayName = "object"
        MyCommandItemOBJ.InputControlType = InputControlTypeEnum.ComboBox

        ' The return value is discarded, so this call runs only for its effect before the entries;
        ' each SetComboBoxData below passes the value of IncrementComboIndex(False, False) as its
        ' last argument, so the call order decides which value each entry gets.
        IncrementComboIndex(True, True)
        ' The first string is the entry's display text and the second is passed separately; in
        ' this list both are the same word.
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "subsystem", "subsystem", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "controller", "controller", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "port", "port", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "drive", "drive", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "LUN", "LUN", IncrementComboIndex(False, False))

        MyCommandItemOBJ.IsRequired = True
        MyCommandItemOBJ.AutoQuote = True

        MyCommandItemOBJ.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItemOBJ.SyntaxPosition = intLocalSyntaxPosition
        'copy MyCommandItemOBJ to MyCommandItemCollectionOBJ.Item array
        ReDim Preserve MyCommandItemCollectionOBJ.Item(intLocalIndex)
        ' Count is not touched here; between items it still holds its earlier value and is written
        ' once after the last item.
        MyCommandItemCollectionOBJ.Item(intLocalIndex) = MyCommandItemOBJ

        ' MyCommandItemOBJ now holds a new InitializeMyCommandItem result, so the operation item's
        ' fields are set from that starting point rather than from the object item's values.
        MyCommandItemOBJ = InitializeMyCommandItem()
        intLocalIndex += 1
        intLocalSyntaxPosition += 1

        'initialize MyCommandItem with index=
        MyCommandItemOBJ.Index = intLocalIndex
        MyCommandItemOBJ.DisplayName = "operation"
        MyCommandItemOBJ.InputControlType = InputControlTypeEnum.ComboBox

        ' Each combo list is preceded by its own (True, True) call, so the operation entries
        ' follow the same pattern as the object entries above.
        IncrementComboIndex(True, True)
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "spinup", "spinup", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "spindown", "spindown", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "blink", "blink", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "beep", "beep", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "ping", "ping", IncrementComboIndex(False, False))

        MyCommandItemOBJ.IsRequired = True
        MyCommandItemOBJ.AutoQuote = True

        MyCommandItemOBJ.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItemOBJ.SyntaxPosition = intLocalSyntaxPosition
        'copy MyCommandItemOBJ to MyCommandItemCollectionOBJ.Item array
        ReDim Preserve MyCommandItemCollectionOBJ.Item(intLocalIndex)
        MyCommandItemCollectionOBJ.Item(intLocalIndex) = MyCommandItemOBJ

        MyCommandItemOBJ = InitializeMyCommandItem()
        intLocalIndex += 1
        intLocalSyntaxPosition += 1

        'initialize MyCommandItem with index=
        MyCommandItemOBJ.Index = intLocalIndex
        ' IsRequired is not set on this item, so whether the count must be filled in is left to
        ' the value InitializeMyCommandItem gives.
        MyCommandItemOBJ.DisplayName = "number of times to perform operation"
        ' Same "=" switch plus ConcatenateTextValueToPrevText pairing as the other switch-bearing
        ' text boxes.
        MyCommandItemOBJ.Switch = "count="
        MyCommandItemOBJ.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItemOBJ.AutoQuote = True
        MyCommandItemOBJ.ConcatenateTextValueToPrevText = True
        MyCommandItemOBJ.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItemOBJ.SyntaxPosition = intLocalSyntaxPosition
        'copy MyCommandItemOBJ to MyCommandItemCollectionOBJ.Item array
        ReDim Preserve MyCommandItemCollectionOBJ.Item(intLocalIndex)
        MyCommandItemCollectionOBJ.Item(intLocalIndex) = MyCommandItemOBJ
        ' Three items with indices 0, 1 and 2, so Count becomes 2 + 1 = 3.
        MyCommandItemCollectionOBJ.Count = intLocalIndex + 1

        Return MyCommandItemCollectionOBJ
    End Function
End Module
#End Region

#Region "DiskRAID_Name.vb"
''' <summary>
''' Produces the two-item collection for naming an object: a required object combo and a free-text
''' name.
''' </summary>
Module DiskRAID_Name
    ''' <summary>
    ''' Example: shared counter 5 on entry becomes 6; the object item gets position 7 and the name
    ''' item position 8.
    ''' </summary>
    Public Function InitializeDiskRAIDNameData() As MyCommandItemCollection
        Dim MyCommandItemCollectionOBJ As New MyCommandItemCollection
        Dim MyCommandItemOBJ As New MyCommandItem
        Dim intLocalIndex As Integer = -1

        'initialize fields of MyCommandItemCollectionOBJ
        MyCommandItemCollectionOBJ.ExtractDataOfSelectedItemOnly = False

        MyCommandItemCollectionOBJ.IsEndOfBranch = True
        MyCommandItemCollectionOBJ.CurrentlySelectedItemIndex = -1
        'declare local variables
        Dim intLocalSyntaxPosition As Integer
        'increment syntax position for new command
        globalNextSyntaxPosition_ += 1
        intLocalSyntaxPosition = globalNextSyntaxPosition_

        MyCommandItemOBJ = InitializeMyCommandItem()
        intLocalIndex += 1
        intLocalSyntaxPosition += 1

        'initialize MyCommandItem with index=
        MyCommandItemOBJ.Index = intLocalIndex
        MyCommandItemOBJ.DisplayName = "object"
        MyCommandItemOBJ.InputControlType = InputControlTypeEnum.ComboBox

        IncrementComboIndex(True, True)
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "subsystem", "subsystem", IncrementComboIndex(False, False))
        ' Display text and second argument differ here: the list shows "Logical unit number" while
        ' "lun" is passed as the second string; the next entry likewise pairs "iSCSI target" with
        ' "target".
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "Logical unit number", "lun", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "iSCSI target", "target", IncrementComboIndex(False, False))
        MyCommandItemOBJ.IsRequired = True
        MyCommandItemOBJ.AutoQuote = True
        MyCommandItemOBJ.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItemOBJ.SyntaxPosition = intLocalSyntaxPosition
        'copy MyCommandItemOBJ to MyCommandItemCollectionOBJ.Item array
        ReDim Preserve MyCommandItemCollectionOBJ.Item(intLocalIndex)
        ' Stored in slot 0; Count waits until the name item is added.
        MyCommandItemCollectionOBJ.Item(intLocalIndex) = MyCommandItemOBJ

        MyCommandItemOBJ = InitializeMyCommandItem()
        intLocalIndex += 1
        intLocalSyntaxPosition += 1

        'initialize MyCommandItem with index=
        MyCommandItemOBJ.Index = intLocalIndex
        ' Neither Switch nor IsRequired is set, so both keep the values from
        ' InitializeMyCommandItem; the name is placed by syntax position alone.
        MyCommandItemOBJ.DisplayName = "name"
        MyCommandItemOBJ.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItemOBJ.AutoQuote = True
        MyCommandItemOBJ.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItemOBJ.SyntaxPosition = intLocalSyntaxPosition
        'copy MyCommandItemOBJ to MyCommandItemCollectionOBJ.Item array
        ReDim Preserve MyCommandItemCollectionOBJ.Item(intLocalIndex)
        MyCommandItemCollectionOBJ.Item(intLocalIndex) = MyCommandItemOBJ
        ' Two items, so Count is 1 + 1 = 2.
        MyCommandItemCollectionOBJ.Count = intLocalIndex + 1

        Return MyCommandItemCollectionOBJ
    End Function
End Module
#End Region

#Region "DiskRAID_Offline.vb"
''' <summary>
''' Produces the single-item collection for the offline form: a required combo choosing which kind
''' of object to take offline.
''' </summary>
Module DiskRAID_Offline
    Public Function InitializeDiskRAIDOfflineData() As MyCommandItemCollection
        Dim MyCommandItemCollectionOBJ As New MyCommandItemCollection
        Dim MyCommandItemOBJ As New MyCommandItem
        Dim intLocalIndex As Integer = -1

        'initialize fields of MyCommandItemCollectionOBJ
        MyCommandItemCollectionOBJ.ExtractDataOfSelectedItemOnly = False

        MyCommandItemCollectionOBJ.IsEndOfBranch = True
        MyCommandItemCollectionOBJ.CurrentlySelectedItemIndex = -1
        'declare local variables
        Dim intLocalSyntaxPosition As Integer
        'increment syntax position for new command
        globalNextSyntaxPosition_ += 1
        intLocalSyntaxPosition = globalNextSyntaxPosition_

        MyCommandItemOBJ = InitializeMyCommandItem()
        intLocalIndex += 1
        intLocalSyntaxPosition += 1

        'initialize MyCommandItem with index=
        MyCommandItemOBJ.Index = intLocalIndex
        ' One combo is the only input, so Count ends at 1 and the item's position is the shared
        ' counter plus one.
        MyCommandItemOBJ.DisplayName = "object"
        MyCommandItemOBJ.InputControlType = InputControlTypeEnum.ComboBox

        IncrementComboIndex(True, True)
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "subsystem", "subsystem", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "controller", "controller", IncrementComboIndex(False, False))
        ' The five entries use the same word for display text and second argument; their order
        ' here is the order of the IncrementComboIndex values they receive.
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "tportal", "tportal", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "drive", "drive", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "LUN", "LUN", IncrementComboIndex(False, False))
        MyCommandItemOBJ.IsRequired = True
        MyCommandItemOBJ.AutoQuote = True
        MyCommandItemOBJ.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItemOBJ.SyntaxPosition = intLocalSyntaxPosition
        'copy MyCommandItemOBJ to MyCommandItemCollectionOBJ.Item array
        ReDim Preserve MyCommandItemCollectionOBJ.Item(intLocalIndex)
        MyCommandItemCollectionOBJ.Item(intLocalIndex) = MyCommandItemOBJ
        ' Index 0 of a single item gives Count 1.
        MyCommandItemCollectionOBJ.Count = intLocalIndex + 1

        Return MyCommandItemCollectionOBJ
    End Function
End Module
#End Region

#Region "DiskRAID_Online.vb"
''' <summary>
''' Produces the single-item collection for the online form, shaped like the offline one but with a
''' sixth object choice.
''' </summary>
Module DiskRAID_Online
    Public Function InitializeDiskRAIDOnlineData() As MyCommandItemCollection
        Dim MyCommandItemCollectionOBJ As New MyCommandItemCollection
        Dim MyCommandItemOBJ As New MyCommandItem
        Dim intLocalIndex As Integer = -1

        'initialize fields of MyCommandItemCollectionOBJ
        MyCommandItemCollectionOBJ.ExtractDataOfSelectedItemOnly = False

        MyCommandItemCollectionOBJ.IsEndOfBranch = True
        MyCommandItemCollectionOBJ.CurrentlySelectedItemIndex = -1
        'declare local variables
        Dim intLocalSyntaxPosition As Integer
        'increment syntax position for new command
        globalNextSyntaxPosition_ += 1
        intLocalSyntaxPosition = globalNextSyntaxPosition_

        MyCommandItemOBJ = InitializeMyCommandItem()
        intLocalIndex += 1
        intLocalSyntaxPosition += 1

        'initialize MyCommandItem with index=
        MyCommandItemOBJ.Index = intLocalIndex
        ' One combo item at index 0; its position is one past the shared counter after the
        ' counter's single advance in this call.
        MyCommandItemOBJ.DisplayName = "object"
        MyCommandItemOBJ.InputControlType = InputControlTypeEnum.ComboBox

        IncrementComboIndex(True, True)
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "subsystem", "subsystem", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "controller", "controller", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "tportal", "tportal", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "drive", "drive", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "LUN", "LUN", IncrementComboIndex(False, False))
        ' Unlike the five entries above it, this one's display text "HBA port" differs from its
        ' second argument "hbaport".
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "HBA port", "hbaport", IncrementComboIndex(False, False))

        MyCommandItemOBJ.IsRequired = True
        MyCommandItemOBJ.AutoQuote = True

        MyCommandItemOBJ.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItemOBJ.SyntaxPosition = intLocalSyntaxPosition
        'copy MyCommandItemOBJ to MyCommandItemCollectionOBJ.Item array
        ReDim Preserve MyCommandItemCollectionOBJ.Item(intLocalIndex)
        MyCommandItemCollectionOBJ.Item(intLocalIndex) = MyCommandItemOBJ
        ' Count becomes 1.
        MyCommandItemCollectionOBJ.Count = intLocalIndex + 1

        Return MyCommandItemCollectionOBJ
    End Function
End Module
#End Region

#Region "DiskRAID_Recover.vb"
''' <summary>
''' Produces the single-item collection for the recover form: one required text box for a logical
''' unit number.
''' </summary>
Module DiskRAID_Recover
    Public Function InitializeDiskRAIDRecoverData() As MyCommandItemCollection
        Dim MyCommandItemCollectionOBJ As New MyCommandItemCollection
        Dim MyCommandItemOBJ As New MyCommandItem
        Dim intLocalIndex As Integer = -1

        'initialize fields of MyCommandItemCollectionOBJ
        MyCommandItemCollectionOBJ.ExtractDataOfSelectedItemOnly = False

        MyCommandItemCollectionOBJ.IsEndOfBranch = True
        MyCommandItemCollectionOBJ.CurrentlySelectedItemIndex = -1
        'declare local variables
        Dim intLocalSyntaxPosition As Integer
        'increment syntax position for new command
        globalNextSyntaxPosition_ += 1
        intLocalSyntaxPosition = globalNextSyntaxPosition_

        MyCommandItemOBJ = InitializeMyCommandItem()
        intLocalIndex += 1
        intLocalSyntaxPosition += 1

        'initialize MyCommandItem with index=
        MyCommandItemOBJ.Index = intLocalIndex
        ' No Switch and no AutoQuote are set on this item, so both keep the values from
        ' InitializeMyCommandItem, unlike most other text boxes in this file.
        MyCommandItemOBJ.DisplayName = "Logical unit number"
        MyCommandItemOBJ.InputControlType = InputControlTypeEnum.TextBox

        MyCommandItemOBJ.IsRequired = True
        MyCommandItemOBJ.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItemOBJ.SyntaxPosition = intLocalSyntaxPosition
        'copy MyCommandItemOBJ to MyCommandItemCollectionOBJ.Item array
        ReDim Preserve MyCommandItemCollectionOBJ.Item(intLocalIndex)
        MyCommandItemCollectionOBJ.Item(intLocalIndex) = MyCommandItemOBJ
        ' One item at index 0 gives Count 1.
        MyCommandItemCollectionOBJ.Count = intLocalIndex + 1

        Return MyCommandItemCollectionOBJ
    End Function
End Module
#End Region

#Region "DiskRAID_Reenumerate.vb"
''' <summary>
''' Produces the single-item collection for the reenumerate form: a required combo choosing what to
''' re-enumerate.
''' </summary>
Module DiskRAID_Reenumerate
    Public Function InitializeDiskRAIDReenumerateData() As MyCommandItemCollection
        Dim MyCommandItemCollectionOBJ As New MyCommandItemCollection
        Dim MyCommandItemOBJ As New MyCommandItem
        Dim intLocalIndex As Integer = -1

        'initialize fields of MyCommandItemCollectionOBJ
        MyCommandItemCollectionOBJ.ExtractDataOfSelectedItemOnly = False

        MyCommandItemCollectionOBJ.IsEndOfBranch = True
        MyCommandItemCollectionOBJ.CurrentlySelectedItemIndex = -1
        'declare local variables
        Dim intLocalSyntaxPosition As Integer
        'increment syntax position for new command
        globalNextSyntaxPosition_ += 1
        intLocalSyntaxPosition = globalNextSyntaxPosition_

        MyCommandItemOBJ = InitializeMyCommandItem()
        intLocalIndex += 1
        intLocalSyntaxPosition += 1

        'initialize MyCommandItem with index=
        MyCommandItemOBJ.Index = intLocalIndex
        ' The combo's display texts are long descriptions while the second arguments are single
        ' words.
        MyCommandItemOBJ.DisplayName = "object"
        MyCommandItemOBJ.InputControlType = InputControlTypeEnum.ComboBox

        IncrementComboIndex(True, True)
        ' Displayed as a sentence, passed as "subsystems"; the next entry pairs its sentence with
        ' "drives".
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "new subsystems that were added in the currently selected provider", "subsystems", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "new drives that were added in the currently selected subsystem", "drives", IncrementComboIndex(False, False))

        MyCommandItemOBJ.IsRequired = True
        MyCommandItemOBJ.AutoQuote = True

        MyCommandItemOBJ.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItemOBJ.SyntaxPosition = intLocalSyntaxPosition
        'copy MyCommandItemOBJ to MyCommandItemCollectionOBJ.Item array
        ReDim Preserve MyCommandItemCollectionOBJ.Item(intLocalIndex)
        MyCommandItemCollectionOBJ.Item(intLocalIndex) = MyCommandItemOBJ
        ' Count becomes 1 after the single combo item.
        MyCommandItemCollectionOBJ.Count = intLocalIndex + 1

        Return MyCommandItemCollectionOBJ
    End Function
End Module
#End Region

#Region "DiskRAID_Remove.vb"
''' <summary>
''' Produces the two-item collection for the remove form: a required target portal text box and an
''' "ignore errors" check box.
''' </summary>
Module DiskRAID_Remove
    ''' <summary>
    ''' Example: shared counter 30 on entry becomes 31; the portal item gets position 32 and the
    ''' check box 33, and Count ends at 2.
    ''' </summary>
    Public Function InitializeDiskRAIDRemoveData() As MyCommandItemCollection
        Dim MyCommandItemCollectionOBJ As New MyCommandItemCollection
        Dim MyCommandItemOBJ As New MyCommandItem
        Dim intLocalIndex As Integer = -1

        'initialize fields of MyCommandItemCollectionOBJ
        MyCommandItemCollectionOBJ.ExtractDataOfSelectedItemOnly = False

        MyCommandItemCollectionOBJ.IsEndOfBranch = True
        MyCommandItemCollectionOBJ.CurrentlySelectedItemIndex = -1
        'declare local variables
        Dim intLocalSyntaxPosition As Integer
        'increment syntax position for new command
        globalNextSyntaxPosition_ += 1
        intLocalSyntaxPosition = globalNextSyntaxPosition_

        MyCommandItemOBJ = InitializeMyCommandItem()
        intLocalIndex += 1
        intLocalSyntaxPosition += 1

        'initialize MyCommandItem with index=
        MyCommandItemOBJ.Index = intLocalIndex
        MyCommandItemOBJ.DisplayName = "target portal"
        ' Switch ends in "=" with ConcatenateTextValueToPrevText set below, as for the other
        ' switch-bearing text boxes.
        MyCommandItemOBJ.Switch = "tportal="
        MyCommandItemOBJ.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItemOBJ.IsRequired = True
        MyCommandItemOBJ.AutoQuote = True
        MyCommandItemOBJ.ConcatenateTextValueToPrevText = True
        MyCommandItemOBJ.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItemOBJ.SyntaxPosition = intLocalSyntaxPosition
        'copy MyCommandItemOBJ to MyCommandItemCollectionOBJ.Item array
        ReDim Preserve MyCommandItemCollectionOBJ.Item(intLocalIndex)
        ' Stored in slot 0; Count is written only after the check box is added.
        MyCommandItemCollectionOBJ.Item(intLocalIndex) = MyCommandItemOBJ

        MyCommandItemOBJ = InitializeMyCommandItem()
        intLocalIndex += 1
        intLocalSyntaxPosition += 1

        'initialize MyCommandItem with index=
        MyCommandItemOBJ.Index = intLocalIndex
        MyCommandItemOBJ.DisplayName = "ignore errors"
        ' The switch has no "=" and the item is a check box with no
        ' ConcatenateTextValueToPrevText, IsRequired or AutoQuote set, so those keep the values
        ' from InitializeMyCommandItem.
        MyCommandItemOBJ.Switch = "noerr"
        MyCommandItemOBJ.InputControlType = InputControlTypeEnum.CheckBox
        MyCommandItemOBJ.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItemOBJ.SyntaxPosition = intLocalSyntaxPosition
        'copy MyCommandItemOBJ to MyCommandItemCollectionOBJ.Item array
        ReDim Preserve MyCommandItemCollectionOBJ.Item(intLocalIndex)
        MyCommandItemCollectionOBJ.Item(intLocalIndex) = MyCommandItemOBJ
        ' Two items give Count 2.
        MyCommandItemCollectionOBJ.Count = intLocalIndex + 1

        Return MyCommandItemCollectionOBJ
    End Function
End Module
#End Region

#Region "DiskRAID_Replace.vb"
''' <summary>
''' Produces the single-item collection for the replace form: one required drive number behind the
''' "drive=" switch.
''' </summary>
Module DiskRAID_Replace
    Public Function InitializeDiskRAIDReplaceData() As MyCommandItemCollection
        Dim MyCommandItemCollectionOBJ As New MyCommandItemCollection
        Dim MyCommandItemOBJ As New MyCommandItem
        Dim intLocalIndex As Integer = -1

        'initialize fields of MyCommandItemCollectionOBJ
        MyCommandItemCollectionOBJ.ExtractDataOfSelectedItemOnly = False

        MyCommandItemCollectionOBJ.IsEndOfBranch = True
        MyCommandItemCollectionOBJ.CurrentlySelectedItemIndex = -1
        'declare local variables
        Dim intLocalSyntaxPosition As Integer
        'increment syntax position for new command
        globalNextSyntaxPosition_ += 1
        intLocalSyntaxPosition = globalNextSyntaxPosition_

        MyCommandItemOBJ = InitializeMyCommandItem()
        intLocalIndex += 1
        intLocalSyntaxPosition += 1

        'initialize MyCommandItem with index=
        MyCommandItemOBJ.Index = intLocalIndex
        ' Index 0 and position one past the shared counter, as the only item in this collection.
        MyCommandItemOBJ.DisplayName = "drive number"
        MyCommandItemOBJ.Switch = "drive="
        MyCommandItemOBJ.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItemOBJ.IsRequired = True
        MyCommandItemOBJ.AutoQuote = True
        MyCommandItemOBJ.ConcatenateTextValueToPrevText = True
        MyCommandItemOBJ.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItemOBJ.SyntaxPosition = intLocalSyntaxPosition
        'copy MyCommandItemOBJ to MyCommandItemCollectionOBJ.Item array
        ReDim Preserve MyCommandItemCollectionOBJ.Item(intLocalIndex)
        MyCommandItemCollectionOBJ.Item(intLocalIndex) = MyCommandItemOBJ
        ' Count becomes 1.
        MyCommandItemCollectionOBJ.Count = intLocalIndex + 1

        Return MyCommandItemCollectionOBJ
    End Function
End Module
#End Region

#Region "DiskRAID_Reset.vb"
''' <summary>
''' Produces the single-item collection for the reset form: a required combo offering two object
''' kinds.
''' </summary>
Module DiskRAID_Reset
    Public Function InitializeDiskRAIDResetData() As MyCommandItemCollection
        Dim MyCommandItemCollectionOBJ As New MyCommandItemCollection
        Dim MyCommandItemOBJ As New MyCommandItem
        Dim intLocalIndex As Integer = -1

        'initialize fields of MyCommandItemCollectionOBJ
        MyCommandItemCollectionOBJ.ExtractDataOfSelectedItemOnly = False

        MyCommandItemCollectionOBJ.IsEndOfBranch = True
        MyCommandItemCollectionOBJ.CurrentlySelectedItemIndex = -1
        'declare local variables
        Dim intLocalSyntaxPosition As Integer
        'increment syntax position for new command
        globalNextSyntaxPosition_ += 1
        intLocalSyntaxPosition = globalNextSyntaxPosition_

        MyCommandItemOBJ = InitializeMyCommandItem()
        intLocalIndex += 1
        intLocalSyntaxPosition += 1

        'initialize MyCommandItem with index=
        MyCommandItemOBJ.Index = intLocalIndex
        MyCommandItemOBJ.DisplayName = "object"
        MyCommandItemOBJ.InputControlType = InputControlTypeEnum.ComboBox

        ' Discarded (True, True) call before the two entries, which then take the (False, False)
        ' values in call order.
        IncrementComboIndex(True, True)
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "controller", "controller", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "port", "port", IncrementComboIndex(False, False))
        MyCommandItemOBJ.IsRequired = True
        MyCommandItemOBJ.AutoQuote = True

        MyCommandItemOBJ.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItemOBJ.SyntaxPosition = intLocalSyntaxPosition
        'copy MyCommandItemOBJ to MyCommandItemCollectionOBJ.Item array
        ReDim Preserve MyCommandItemCollectionOBJ.Item(intLocalIndex)
        MyCommandItemCollectionOBJ.Item(intLocalIndex) = MyCommandItemOBJ
        ' One item gives Count 1.
        MyCommandItemCollectionOBJ.Count = intLocalIndex + 1

        Return MyCommandItemCollectionOBJ
    End Function
End Module
#End Region

#Region "DiskRAID_Select.vb"
''' <summary>
''' Produces the two-item collection for the select form: a required combo of object kinds and an
''' object number text box.
''' </summary>
Module DiskRAID_Select
    ''' <summary>
    ''' Example: shared counter 40 on entry becomes 41; the combo gets position 42, the number text
    ''' box 43, and Count ends at 2.
    ''' </summary>
    Public Function InitializeDiskRAIDSelectData() As MyCommandItemCollection
        Dim MyCommandItemCollectionOBJ As New MyCommandItemCollection
        Dim MyCommandItemOBJ As New MyCommandItem
        Dim intLocalIndex As Integer = -1

        'initialize fields of MyCommandItemCollectionOBJ
        MyCommandItemCollectionOBJ.ExtractDataOfSelectedItemOnly = False

        MyCommandItemCollectionOBJ.IsEndOfBranch = True
        MyCommandItemCollectionOBJ.CurrentlySelectedItemIndex = -1

        'declare local variables
        Dim intLocalSyntaxPosition As Integer
        'increment syntax position for new command
        globalNextSyntaxPosition_ += 1
        intLocalSyntaxPosition = globalNextSyntaxPosition_

        MyCommandItemOBJ = InitializeMyCommandItem()
        intLocalIndex += 1
        intLocalSyntaxPosition += 1

        'initialize MyCommandItem with index=
        MyCommandItemOBJ.Index = intLocalIndex
        MyCommandItemOBJ.DisplayName = "object"
        MyCommandItemOBJ.InputControlType = InputControlTypeEnum.ComboBox

        IncrementComboIndex(True, True)
        ' The first four entries carry a trailing space in their display text that the second
        ' argument lacks; the remaining eight use identical strings.
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "hbaport ", "hbaport", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "iadapter ", "iadapter", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "iportal ", "iportal", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "provider ", "provider", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "subsystem", "subsystem", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "controller", "controller", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "port", "port", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "tportal", "tportal", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "drive", "drive", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "LUN", "LUN", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "target", "target", IncrementComboIndex(False, False))
        ' Twelve entries in all; their order here sets the order of the IncrementComboIndex values
        ' they receive.
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "tpgroup", "tpgroup", IncrementComboIndex(False, False))
        MyCommandItemOBJ.IsRequired = True
        MyCommandItemOBJ.AutoQuote = True

        MyCommandItemOBJ.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItemOBJ.SyntaxPosition = intLocalSyntaxPosition
        'copy MyCommandItemOBJ to MyCommandItemCollectionOBJ.Item array
        ReDim Preserve MyCommandItemCollectionOBJ.Item(intLocalIndex)
        ' Stored in slot 0; Count is written after the number item.
        MyCommandItemCollectionOBJ.Item(intLocalIndex) = MyCommandItemOBJ

        MyCommandItemOBJ = InitializeMyCommandItem()
        intLocalIndex += 1
        intLocalSyntaxPosition += 1

        'initialize MyCommandItem with index=
        MyCommandItemOBJ.Index = intLocalIndex
        ' AutoQuote is set but IsRequired and Switch are not, so those two keep the values from
        ' InitializeMyCommandItem.
        MyCommandItemOBJ.DisplayName = "object number"
        MyCommandItemOBJ.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItemOBJ.AutoQuote = True

        MyCommandItemOBJ.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItemOBJ.SyntaxPosition = intLocalSyntaxPosition
        'copy MyCommandItemOBJ to MyCommandItemCollectionOBJ.Item array
        ReDim Preserve MyCommandItemCollectionOBJ.Item(intLocalIndex)
        MyCommandItemCollectionOBJ.Item(intLocalIndex) = MyCommandItemOBJ
        ' Two items give Count 2.
        MyCommandItemCollectionOBJ.Count = intLocalIndex + 1

        Return MyCommandItemCollectionOBJ
    End Function
End Module
#End Region

#Region "DiskRAID_SetFlag.vb"
''' <summary>
''' Produces the single-item collection for the flag form: a required combo that pairs a "hotspare="
''' switch with a true or false choice.
''' </summary>
Module DiskRAID_SetFlag
    Public Function InitializeDiskRAIDSetFlagData() As MyCommandItemCollection
        Dim MyCommandItemCollectionOBJ As New MyCommandItemCollection
        Dim MyCommandItemOBJ As New MyCommandItem
        Dim intLocalIndex As Integer = -1

        'initialize fields of MyCommandItemCollectionOBJ
        MyCommandItemCollectionOBJ.ExtractDataOfSelectedItemOnly = False

        MyCommandItemCollectionOBJ.IsEndOfBranch = True
        MyCommandItemCollectionOBJ.CurrentlySelectedItemIndex = -1
        'declare local variables
        Dim intLocalSyntaxPosition As Integer
        'increment syntax position for new command
        globalNextSyntaxPosition_ += 1
        intLocalSyntaxPosition = globalNextSyntaxPosition_

        MyCommandItemOBJ = InitializeMyCommandItem()
        intLocalIndex += 1
        intLocalSyntaxPosition += 1

        'initialize MyCommandItem with index=
        MyCommandItemOBJ.Index = intLocalIndex
        ' This is the only combo in the file with a Switch and with ConcatenateTextValueToPrevText
        ' set; AutoQuote is not set on it.
        MyCommandItemOBJ.DisplayName = "hots pare"
        MyCommandItemOBJ.Switch = "hotspare="
        MyCommandItemOBJ.InputControlType = InputControlTypeEnum.ComboBox

        IncrementComboIndex(True, True)
        ' Display texts "true " and "false " carry a trailing space that the second arguments
        ' lack.
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "true ", "true", IncrementComboIndex(False, False))
        SetComboBoxData(MyCommandItemOBJ.ComboBoxItems, "false ", "false", IncrementComboIndex(False, False))
        MyCommandItemOBJ.IsRequired = True
        MyCommandItemOBJ.ConcatenateTextValueToPrevText = True
        MyCommandItemOBJ.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItemOBJ.SyntaxPosition = intLocalSyntaxPosition
        'copy MyCommandItemOBJ to MyCommandItemCollectionOBJ.Item array
        ReDim Preserve MyCommandItemCollectionOBJ.Item(intLocalIndex)
        MyCommandItemCollectionOBJ.Item(intLocalIndex) = MyCommandItemOBJ
        ' One item gives Count 1.
        MyCommandItemCollectionOBJ.Count = intLocalIndex + 1

        Return MyCommandItemCollectionOBJ
    End Function
End Module
#End Region

#Region "DiskRAID_Shrink.vb"
''' <summary>
''' Produces the two-item collection for the shrink form: a required size in megabytes and an
''' "ignore errors" check box.
''' </summary>
Module DiskRAID_Shrink
    ''' <summary>
    ''' Example: shared counter 50 on entry becomes 51; the size item gets position 52, the check
    ''' box 53, and Count ends at 2.
    ''' </summary>
    Public Function InitializeDiskRAIDShrinkData() As MyCommandItemCollection
        Dim MyCommandItemCollectionOBJ As New MyCommandItemCollection
        Dim MyCommandItemOBJ As New MyCommandItem
        Dim intLocalIndex As Integer = -1

        'initialize fields of MyCommandItemCollectionOBJ
        MyCommandItemCollectionOBJ.ExtractDataOfSelectedItemOnly = False

        MyCommandItemCollectionOBJ.IsEndOfBranch = True
        MyCommandItemCollectionOBJ.CurrentlySelectedItemIndex = -1
        'declare local variables
        Dim intLocalSyntaxPosition As Integer
        'increment syntax position for new command
        globalNextSyntaxPosition_ += 1
        intLocalSyntaxPosition = globalNextSyntaxPosition_

        MyCommandItemOBJ = InitializeMyCommandItem()
        intLocalIndex += 1
        intLocalSyntaxPosition += 1

        'initialize MyCommandItem with index=
        MyCommandItemOBJ.Index = intLocalIndex
        MyCommandItemOBJ.DisplayName = "size(megabytes)"
        ' Switch ends in "=" with ConcatenateTextValueToPrevText set below, the same pairing as
        ' the other switch-bearing text boxes.
        MyCommandItemOBJ.Switch = "size="
        MyCommandItemOBJ.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItemOBJ.IsRequired = True
        MyCommandItemOBJ.AutoQuote = True
        MyCommandItemOBJ.ConcatenateTextValueToPrevText = True
        MyCommandItemOBJ.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItemOBJ.SyntaxPosition = intLocalSyntaxPosition
        'copy MyCommandItemOBJ to MyCommandItemCollectionOBJ.Item array
        ReDim Preserve MyCommandItemCollectionOBJ.Item(intLocalIndex)
        ' Stored in slot 0; Count is written after the check box.
        MyCommandItemCollectionOBJ.Item(intLocalIndex) = MyCommandItemOBJ

        MyCommandItemOBJ = InitializeMyCommandItem()
        intLocalIndex += 1
        intLocalSyntaxPosition += 1

        'initialize MyCommandItem with index=
        MyCommandItemOBJ.Index = intLocalIndex
        MyCommandItemOBJ.DisplayName = "ignore errors"
        ' Same "noerr" check box as in the remove form, built with the same settings.
        MyCommandItemOBJ.Switch = "noerr"
        MyCommandItemOBJ.InputControlType = InputControlTypeEnum.CheckBox
        MyCommandItemOBJ.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItemOBJ.SyntaxPosition = intLocalSyntaxPosition
        'copy MyCommandItemOBJ to MyCommandItemCollectionOBJ.Item array
        ReDim Preserve MyCommandItemCollectionOBJ.Item(intLocalIndex)
        MyCommandItemCollectionOBJ.Item(intLocalIndex) = MyCommandItemOBJ
        ' Two items give Count 2.
        MyCommandItemCollectionOBJ.Count = intLocalIndex + 1

        Return MyCommandItemCollectionOBJ
    End Function
End Module
#End Region
