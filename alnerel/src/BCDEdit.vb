''' <summary>
''' Builds one flat table of boot configuration options in which no item has nested children; the
''' items point at each other through strings instead. The Command combobox (GUID 0001-000004), the
''' data type combobox (GUID 0001-000001) and the device combobox (GUID 0001-000003) supply the
''' values that later items quote in their DependencyPolicies. They are quoted either bare, as
''' '/enum', or joined with a GUID in braces, as '/set+nx{0001-000001}'. ExclusiveList strings pair
''' items by DisplayName or by Switch text, so those texts act as keys. The blocks share only the
''' index and position counters, the growing array and the IncrementComboIndex calls.
''' </summary>
Module BCDEdit

    ''' <summary>
    ''' Builds the whole option table for the boot configuration editor: 51 items with Index 0
    ''' through 50, and the help item last. Each call advances globalNextSyntaxPosition_ by one. Two
    ''' calls in a row therefore give item sets whose SyntaxPosition values are offset by one from
    ''' each other.
    ''' </summary>
    Function InitializeBCDEditData() As MyCommandItemCollection

            ' Items are added only by the ReDim Preserve and store pair at the end of each block.
            ' The array's upper bound therefore equals ItemsInCollection after every block, and no
            ' block writes into a slot that a later block fills.
            Dim f_results As New MyCommandItemCollection

            ' False here, whereas the nlb table sets True and hangs a sub-list on each top item.
            ' No item in this table is given a SubCommandsCollection. Related items are tied to
            ' each other by their DependencyPolicies and ExclusiveList strings instead.
            f_results.ExtractDataOfSelectedItemOnly = False
            f_results.IsEndOfBranch = True
            ' -1 lies below the lowest Index any item receives (0), so the returned collection
            ' points at no item as selected.
            f_results.CurrentlySelectedItemIndex = -1


            ' This New instance is never stored. The first block replaces it with the result of
            ' InitializeMyCommandItem before setting any field, and every later block does the
            ' same. Each item therefore starts from what that function returns, not from fields
            ' left over from the block before.
            Dim anItem As New MyCommandItem
            ' Starts at -1 so that the increment at the top of each block gives the first item
            ' Index 0. After the last block it holds the highest index, which is why Count is
            ' later set to ItemsInCollection + 1.
            Dim ItemsInCollection As Integer = -1

            ' The shared counter moves by exactly one here. The per-item positions are counted in
            ' the local p, which is never written back. Example: if the counter was 10, it becomes
            ' 11, the first item gets SyntaxPosition 12, and the help item gets 62.
            globalNextSyntaxPosition_ += 1
            ' p starts at the advanced counter and is incremented before each item is filled. So
            ' SyntaxPosition = counter + Index + 1 for every item, and positions rise in the order
            ' the blocks are written.
            Dim p As Integer = globalNextSyntaxPosition_

            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ' Every block repeats the same steps in the same order: bump the index, bump p, fill
            ' the fields, grow the array, store the item. Index must equal the array slot the item
            ' lands in, and SyntaxPosition must be one above the previous item's. A block that
            ' skips or reorders these steps breaks both.
            ItemsInCollection = ItemsInCollection + 1
            ' Index and p rise together, one per block, so p minus Index stays fixed for the whole
            ' call. With the counter at 0 on entry, it becomes 1 and p starts at 1. This first
            ' item then gets Index 0 and SyntaxPosition 2, and every later item gets its Index
            ' plus two.
            p += 1
            ' Index is the array position. Inserting a block in the middle shifts Index and
            ' SyntaxPosition by one for every item after it.
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "boot configuration data store file"
            ' "/store" is listed under five commands, uses a FileOpen dialog and has AutoQuote
            ' set. Unlike the file-name items, it is not marked IsRequired.
            anItem.Switch = "/store"
            ' Each comma-separated entry names one Command value, then '^' and a number pair. The
            ' store path is offered under /enum, /set, /deletevalue, /copy and /delete only. To
            ' offer it under another command, append one more entry of the same form, spelled
            ' exactly like that command's value in the Command list.
            anItem.DependencyPolicies = "/enum^1~2,/set^1~2,/deletevalue^1~2,/copy^1~2,/delete^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
            ' FileOpen, the same dialog kind as the backup file name and path items. The file name
            ' item used for /export and /createstore takes FileSave instead.
            anItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            anItem.AutoQuote = True

            ' Every option item in this table takes globalItemGroup_1_BackgroundColoR_. Only the
            ' help item at the end uses globalHelpItemBackgroundColoR_.
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ' Grows the array to ItemsInCollection + 1 slots and keeps the items already stored.
            ' Without it, the assignment on the next line writes past the upper bound and throws
            ' IndexOutOfRangeException. The array is copied once per item, 51 times in all.
            ReDim Preserve f_results.Item(ItemsInCollection)
            ' Written after the array has grown, so the store item lands in slot 0, which matches
            ' the Index 0 set above.
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            ' Many items key on the Command combobox. A DependencyPolicies entry such as
            ' '/enum^1~2' or '/timeout{0001-000004}^1~2' spells out one of the values listed
            ' below, so those value strings act as keys and not just as command text.
            anItem.DisplayName = "Command"
            ' Other items' DependencyPolicies carry this same text inside braces, for example
            ' "/timeout{0001-000004}". That pairs one value of this combobox with the item.
            ' Changing this GUID, or any value in the list below, means changing those strings to
            ' match.
            anItem.GUID = "0001-000004"
            ' ForceTextValueColorToSwitchColor is set on five items in this table: this one, data
            ' type, the device combobox, clean up and application type.
            anItem.ForceTextValueColorToSwitchColor = True
            ' IncludeInHelpSyntax is set on this item alone in this table.
            anItem.IncludeInHelpSyntax = True
            anItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            anItem.IsRequired = True
            ' This (True, True) call comes before the first option of every list built in this
            ' function. Each option then takes its index from a (False, False) call made in line
            ' order, so moving an option line moves the index it receives.
            IncrementComboIndex(True, True)
            ' The second string is the value that other items' DependencyPolicies spell out, such
            ' as "/set", "/timeout" or "/dbgsettings". The first string is only the text shown.
            ' Edit a value only together with every policy string that names it.
            SetComboBoxData(anItem.ComboBoxItems, "Create a new and empty boot configuration data store", "/createstore", IncrementComboIndex(False, False))
            ' '/create' is named by the entry identifier item, the required description item and
            ' the three new-entry checkboxes /application, /inherit and /device.
            SetComboBoxData(anItem.ComboBoxItems, "Create new entries in the store", "/create", IncrementComboIndex(False, False))
            ' '/delete' is named by the store, entry identifier, forceful-delete checkbox and
            ' clean up items.
            SetComboBoxData(anItem.ComboBoxItems, "Delete entries from the store", "/delete", IncrementComboIndex(False, False))
            ' '/deletevalue' is named by the store, entry identifier and data type items, so
            ' deleting an option offers the same data type list that /set uses.
            SetComboBoxData(anItem.ComboBoxItems, "Delete entry options from the store", "/deletevalue", IncrementComboIndex(False, False))
            ' '/bootems' here, and '/ems', '/bootdebug' and '/debug' on the next lines, each
            ' appear twice in the table. They are named in plain form by the entry identifier item
            ' and with the Command GUID by the on / off item.
            SetComboBoxData(anItem.ComboBoxItems, "Enable/disable Emergency Management Services for a boot application.", "/bootems", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Enable/disable Emergency Management Services for an operating system entry.", "/ems", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Enable/disable boot debugging for a boot application", "/bootdebug", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Enable/disable kernel debugging for an operating system entry.", "/debug", IncrementComboIndex(False, False))
            ' '/export' is named only by the file name item, which it shares with '/createstore'.
            SetComboBoxData(anItem.ComboBoxItems, "Export the contents of the system store to file", "/export", IncrementComboIndex(False, False))
            ' '/enum' is named by the store, type of entries, entry identifier, entry identifier
            ' list and full-identifier checkbox items.
            SetComboBoxData(anItem.ComboBoxItems, "enumerate / List entries in the store", "/enum", IncrementComboIndex(False, False))
            ' '/copy' is named by the store, entry identifier and description items.
            SetComboBoxData(anItem.ComboBoxItems, "Make copies of entries in the store", "/copy", IncrementComboIndex(False, False))
            ' '/import' is named only by the backup file name item.
            SetComboBoxData(anItem.ComboBoxItems, "Restore the state of the system store using a backup file", "/import", IncrementComboIndex(False, False))
            ' '/set' is the value most often built on. Besides the plain '/set^1~2' entries on the
            ' store, entry identifier and data type items, it opens every '/set+name{0001-000001}'
            ' entry, which joins it to a value chosen in the data type list.
            SetComboBoxData(anItem.ComboBoxItems, "Set entry option values in the store", "/set", IncrementComboIndex(False, False))
            ' '/bootsequence', '/displayorder' and '/toolsdisplayorder' are each named by the
            ' entry identifier list item and the add first / add last / remove item. Both items
            ' write each of them with the Command GUID in braces.
            SetComboBoxData(anItem.ComboBoxItems, "Set the one-time boot sequence for the boot manager", "/bootsequence", IncrementComboIndex(False, False))
            ' '/default' is named only by the entry identifier item. The data type list also has a
            ' 'default' value, without the slash, and the ID item keys on that one instead.
            SetComboBoxData(anItem.ComboBoxItems, "Set the default entry that the boot manager will use", "/default", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Set order in which the boot manager displays the multiboot menu.", "/displayorder", IncrementComboIndex(False, False))
            ' '/timeout' is named only by the timeout (seconds) textbox. The data type value
            ' 'timeout', without the slash, leads to the integer value item instead.
            SetComboBoxData(anItem.ComboBoxItems, "Set the boot manager time-out value", "/timeout", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Set the order in which the boot manager displays the tools menu.", "/toolsdisplayorder", IncrementComboIndex(False, False))
            ' '/emssettings' is named by the bios checkbox and the EMS port and EMS baud rate
            ' textboxes. Each names it as a plain '/emssettings^1~2', with no GUID in braces.
            SetComboBoxData(anItem.ComboBoxItems, "Set the global Emergency Management Services parameters", "/emssettings", IncrementComboIndex(False, False))
            ' '/dbgsettings' is named by seven items, each with the Command GUID in braces: debug
            ' type, the serial port, baud rate, channel and target name textboxes, the start
            ' policy combobox and the user-mode exceptions checkbox.
            SetComboBoxData(anItem.ComboBoxItems, "Set the global debugger parameters", "/dbgsettings", IncrementComboIndex(False, False))
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' With the counter at 0 on entry, this item at Index 1 gets SyntaxPosition 3.
            ' Positions follow line order, so every item that names a Command value, except the
            ' store item at 2, sits after it.
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "type of entries"
            anItem.DependencyPolicies = "/enum^1~2"
            ' ExclusiveList holds another item's DisplayName between "-" marks. "-entry
            ' identifier-" is the exact DisplayName of the entry identifier item, and that item
            ' lists "-type of entries-" back. Renaming either DisplayName means editing the
            ' other's list.
            anItem.ExclusiveList = "-entry identifier-"
            anItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            ' The values here are quoted, while the Command list that supplies '/enum' is not
            ' marked AutoQuote.
            anItem.AutoQuote = True
            IncrementComboIndex(True, True)
            ' The first value is "active", whose display text says it is the default. The values
            ' go out with AutoQuote set.
            SetComboBoxData(anItem.ComboBoxItems, "All entries in the boot manager display order ( default )", "active", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "All firmware applications", "firmware", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "All boot environment applications", "bootapp", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "All operating system entries", "osloader", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "All resume from hibernation entries", "resume", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "All inherit entries", "inherit", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "All entries", "all", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "boot manager", "bootmgr", IncrementComboIndex(False, False))
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "timeout (seconds)"
            ' The braces carry the Command item's GUID, so this entry pairs with that combobox's
            ' "/timeout" value. The other plain Command entries in the table, such as "/enum^1~2",
            ' carry no GUID.
            anItem.DependencyPolicies = "/timeout{0001-000004}^1~2"
            ' A textbox rather than a combobox, so the seconds are typed in. AutoQuote is set on
            ' it like the file path items.
            anItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
            anItem.IsRequired = True
            anItem.AutoQuote = True
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "file name"
            ' One item serves both /export and /createstore with a FileSave dialog. The backup
            ' file for /import uses FileOpen instead.
            anItem.DependencyPolicies = "/export^1~2,/createstore^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
            anItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
            ' Required under both commands that name it. The store item, which also carries a
            ' path, is optional and is not offered under /export or /createstore.
            anItem.IsRequired = True
            anItem.AutoQuote = True
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "backup file name"
            anItem.DependencyPolicies = "/import^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
            anItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            anItem.IsRequired = True
            anItem.AutoQuote = True
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "entry identifier"
            ' Most entries carry "^14~2", but /default, /delete and /copy carry "^13~2". Keep each
            ' number pair with its command when the list is edited.
            anItem.DependencyPolicies = "/debug^14~2,/bootdebug^14~2,/ems^14~2,/bootems^14~2,/default^13~2,/enum^14~2,/set^14~2,/deletevalue^14~2,/delete^13~2,/copy^13~2,/create^14~2"
            ' Mirror of the type-of-entries list: the two items name each other. Both DisplayName
            ' strings must stay exactly as written, including case and spaces.
            anItem.ExclusiveList = "-type of entries-"
            ' A combobox, so the value is picked from the twelve identifiers below. Each value
            ' string includes its braces, for example '{bootmgr}'.
            anItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            anItem.IsRequired = True
            anItem.AutoQuote = True
            IncrementComboIndex(True, True)
            ' The same twelve identifier values, in the same order, appear in the "entry
            ' identifier list" and "ID" items. Only some display texts differ. An identifier added
            ' or renamed here belongs in all three lists.
            SetComboBoxData(anItem.ComboBoxItems, "additional options required by the boot manager for RAM disk devices", "{ramdiskoptions}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "firmware boot manager entry", "{fwbootmgr}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "global debugger settings inheritable by any boot application entry", "{dbgsettings}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "global EMS settings inheritable by any boot app entry", "{emssettings}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "global RAM defect list inheritable by any boot application entry", "{badmemory}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "global settings that should be inherited by all boot application entries", "{globalsettings}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "global settings that should be inherited by all Windows boot loader app entries", "{bootloadersettings}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "global settings inherited by all Windows resume from hibernation app entries", "{resumeloadersettings}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "memory diagnostic application entry", "{memdiag}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "OS loader (Ntldr)", "{ntldr}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "virtual ID corresponding to the OS boot entry for the currently running OS", "{current}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Windows boot manager entry", "{bootmgr}", IncrementComboIndex(False, False))
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            ' With the counter at 0 on entry, data type sits at Index 7 with SyntaxPosition 9.
            ' Every '/set+name' value item comes later in line order, at position 11 or above.
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "data type"
            ' The "{0001-000001}" parts of later DependencyPolicies carry this GUID paired with a
            ' value from this list. "/set+nx{0001-000001}" joins the Command value "/set" to this
            ' list's value "nx". Renaming a value here means finding and editing each such
            ' reference.
            anItem.GUID = "0001-000001"
            anItem.ForceTextValueColorToSwitchColor = True
            ' Offered under both /set and /deletevalue, each in plain form without the Command
            ' GUID.
            anItem.DependencyPolicies = "/set^1~2,/deletevalue^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            anItem.IsRequired = True
            anItem.AutoQuote = True
            IncrementComboIndex(True, True)
            ' Only the second strings in this list appear in other items' DependencyPolicies. The
            ' padded display texts with their bracketed category tags appear nowhere else in this
            ' table, so realigning them touches no dependency string.
            SetComboBoxData(anItem.ComboBoxItems, "description", "description", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "path to application", "path", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "device that the application resides on", "device", IncrementComboIndex(False, False))
            ' 'inherit' is named by the entry identifier list item, so the inherited entries list
            ' is filled from the twelve identifiers there.
            SetComboBoxData(anItem.ComboBoxItems, "inherited entries list", "inherit", IncrementComboIndex(False, False))
            ' 'graphicsmodedisabled', and 'novesa' on the next line, lead to the boolean value
            ' item.
            SetComboBoxData(anItem.ComboBoxItems, "Disable graphics mode                                           (BootApp-Display)", "graphicsmodedisabled", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Disable VESA display modes                                  (BootApp-Display)", "novesa", IncrementComboIndex(False, False))
            ' 'baudrate' here is a data type under /set and leads to the integer value item. The
            ' switch 'baudrate:' of the serial debugging baud rate item is a different string,
            ' with a colon, and is keyed to /dbgsettings instead.
            SetComboBoxData(anItem.ComboBoxItems, "baud rate for serial debugger                                  (BootApp-Debug  ) ", "baudrate", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Enable the boot debugger                                      (BootApp-Debug  ) ", "bootdebug", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "1394 debugger channel                                         (BootApp-Debug  ) ", "channel", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "debugger serial port address                                  (BootApp-Debug  ) ", "debugaddress", IncrementComboIndex(False, False))
            ' The same split as baudrate: 'debugport' leads to the integer value item, while
            ' 'debugport:' is the switch of the serial debugging port textbox under /dbgsettings.
            SetComboBoxData(anItem.ComboBoxItems, "serial debugger serial port number                          (BootApp-Debug)", "debugport", IncrementComboIndex(False, False))
            ' 'debugstart' leads to the value combobox offering active, autoenable and disable.
            SetComboBoxData(anItem.ComboBoxItems, "debug start                                                             (BootApp-Debug)", "debugstart", IncrementComboIndex(False, False))
            ' 'debugtype' is named by the debug type item, the same item that the Command value
            ' '/dbgsettings' reaches.
            SetComboBoxData(anItem.ComboBoxItems, "debug type                                                             (BootApp-Debug)", "debugtype", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "ignore user-mode exceptions                                 (BootApp-Debug)", "noumex", IncrementComboIndex(False, False))
            ' 'targetname' under /set leads to the string value item, while the 'targetname:'
            ' switch belongs to the USB target name textbox under /dbgsettings.
            SetComboBoxData(anItem.ComboBoxItems, "USB debugger target name                                   (BootApp-Debug)", "targetname", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Allow use of memory described in bad memory list (BootApp-Memory)", "badmemoryaccess", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "faulty memory Page Frame Number list                  (BootApp-Memory)", "badmemorylist", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Disregard memory at/above specific physical addr(BootApp-Memory)", "truncatememory", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Enable Emergency Management Services            (BootApp-EMS)", "bootems", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Emergency Management Services baud rate        (BootApp-EMS)", "emsbaudrate", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Emergency Management Services serial port #     (BootApp-EMS)", "emsport", IncrementComboIndex(False, False))
            ' 'configaccesspolicy', and 'firstmegabytepolicy' on the next line, each have their
            ' own value combobox, keyed by '/set+configaccesspolicy' and
            ' '/set+firstmegabytepolicy'.
            SetComboBoxData(anItem.ComboBoxItems, "config access policy                                              (BootApp-Devices/Hardware)", "configaccesspolicy", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "first megabyte policy                                              (BootApp- Devices/Hardware)", "firstmegabytepolicy", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Enable extended console input                             (BootApp-Devices/Hardware)", "extendedinput", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Locale of the boot application                                (BootApp-Applications)", "locale", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Enable the recovery sequence                             (BootApp-Applications)", "recoveryenabled", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Recovery sequence                                             (BootApp-Recovery)", "recoverysequence", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Allow Pre-releaseTest Code Signing Certificates   (BootApp-Recovery)", "testsigning", IncrementComboIndex(False, False))
            ' 'bootsequence' here is the data type, and the Command value '/bootsequence' is a
            ' separate string. The entry identifier list item names both, one with the data type
            ' GUID and one with the Command GUID. It does the same for 'displayorder' and
            ' 'toolsdisplayorder'.
            SetComboBoxData(anItem.ComboBoxItems, "one-time boot sequence                                       (BootMgr-Boot)", "bootsequence", IncrementComboIndex(False, False))
            ' 'default', like 'resumeobject' below, leads to the ID item. The Command value
            ' '/default' leads to the entry identifier item instead.
            SetComboBoxData(anItem.ComboBoxItems, "default boot entry                                                  (BootMgr-Boot)", "default", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "boot manager time to wait (in seconds)                 (BootMgr-Boot)", "timeout", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "attempt resume operation                                     (BootMgr-Resume)", "resume", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "resume application object identifier                       (BootMgr-Resume)", "resumeobject", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Enable the boot menu display                               (BootMgr-Display)", "displaybootmenu", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "boot manager display order list                              (BootMgr-Display)", "displayorder", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "boot manager tools display order list                     (BootMgr-Display)", "toolsdisplayorder", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Enable exporting the RAM disk as a CD               (DevObject-RamDisk)", "exportascd", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "RAM disk image length                                         (DevObject-RamDisk)", "ramdiskimagelength", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "RAM image offset                                                 (DevObject-RamDisk)", "ramdiskimageoffset", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "RAM disk SDI file device                                      (DevObject-RamDisk)", "ramdisksdidevice", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "RAM disk SDI file path                                         (DevObject-RamDisk)", "ramdisksdipath", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "RAM disk Trivial File Xfer Protocol client port       (DevObject-RamDisk)", "ramdisktftpclientport", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "iterations that will be run                                       (MemDiag-Test)", "passcount", IncrementComboIndex(False, False))
            ' 'testmix' leads to the Basic / extended item, and 'passcount' just above it leads to
            ' the integer value item.
            SetComboBoxData(anItem.ComboBoxItems, "test mix                                                                 (MemDiag-Test)", "testmix", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Enable the system initialization log                        (WinOSLoader-Boot)", "bootlog", IncrementComboIndex(False, False))
            ' 'bootstatuspolicy' leads to the combobox whose DisplayName is 'policy value' rather
            ' than 'value'.
            SetComboBoxData(anItem.ComboBoxItems, "boot status policy                                                 (WinOSLoader-Boot)", "bootstatuspolicy", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Enable boot to last known good configuration     (WinOSLoader-Boot)", "lastknowngood", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Disable automatic restart on crash                       (WinOSLoader-Boot)", "nocrashautoreboot", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "resume object ID associated with this OS object (WinOSLoader-Boot)", "resumeobject", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Disable the boot screen display                           (WinOSLoader-Boot)", "quietboot", IncrementComboIndex(False, False))
            ' 'safeboot' leads to its own value combobox with three modes.
            ' 'safebootalternateshell' on the next line is a different string and leads to the
            ' boolean value item.
            SetComboBoxData(anItem.ComboBoxItems, "safe mode boot                                                    (WinOSLoader-Boot)", "safeboot", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Use alternate shell when booted to Safe mode   (WinOSLoader-Boot)", "safebootalternateshell", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Display additional boot information                       (WinOSLoader-Boot)", "sos", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Enable the computer to boot to Windows PE       (WinOSLoader-Boot)", "winpe", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Enable advanced options                                    (WinOSLoader-Options)", "advancedoptions", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "additional options not covered by other types      (WinOSLoader-Options)", "loadoptions", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Enable the options editor                                      (WinOSLoader-Options)", "optionsedit", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "maximum CPUs to include in single APIC cluster  (WinOSLoader-CPUs/APICs)", "clustermodeaddressing", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "processor-specific configuration flags                   (WinOSLoader-CPUs/APICs)", "configflags", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Report the maximum number of processors          (WinOSLoader-CPUs/APICs)", "maxproc", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Use only the specified number of processors       (WinOSLoader-CPUs/APICs)", "numproc", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Force only the boot CPU to be used                    (WinOSLoader-CPUs/APICs)", "onecpu", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "largest APIC cluster number to be used               (WinOSLoader-CPUs/APICs)", "restrictapiccluster", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Force the use of the physical APIC                      (WinOSLoader-CPUs/APICs)", "usephysicaldestination", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Enable HAL and kernel detection                        (WinOSLoader-HAL/Kernel)", "detecthal", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "private HAL file name                                           (WinOSLoader-HAL/Kernel)", "hal", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Enable the special HAL breakpoint                      (WinOSLoader-HAL/Kernel)", "halbreakpoint", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "private kernel file name                                        (WinOSLoader-HAL/Kernel)", "kernel", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Use BIOS-configured PCI resources                    (WinOSLdr-Vesa/Pci/Vga)", "usefirmwarepcisettings", IncrementComboIndex(False, False))
            ' 'msi', and 'nx' and 'pae' further down, each lead to a value combobox of their own.
            SetComboBoxData(anItem.ComboBoxItems, "MSI                                                                      (WinOSLdr-VESA/PCI/VGA)", "msi", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Force the use of the VGA display driver               (WinOSLdr-VESA/PCI/VGA)", "vga", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "private debugger  transport file name                   (WinOSLoader-Debug/Perf)", "dbgtransport", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Enable kernel debugging                                     (WinOSLoader-Debug/Perf)", "debug", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "performance data logging  buffer size (MB)          (WinOSLoader-Debug/Perf)", "perfmem", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Increase user-mode virtual address space           (WinOSLoader-Memory)", "increaseuserva", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Disable the use of low memory                             (WinOSLoader-Memory)", "nolowmem", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "NX                                                                        (WinOSLoader-Memory)", "nx", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "PAE                                                                      (WinOSLoader-Memory)", "pae", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Remove memory from available mem used by OS (WinOSLoader-Memory)", "removememory", IncrementComboIndex(False, False))
            ' 'driverloadfailurepolicy' leads to the value combobox offering fatal and
            ' useerrorcontrol.
            SetComboBoxData(anItem.ComboBoxItems, "driver load failure policy                                         (WinOSLdr-Drivers/SysRoot)", "driverloadfailurepolicy", IncrementComboIndex(False, False))
            ' 'ems' here is a data type, reached as '/set+ems{0001-000001}' in the boolean value
            ' item. The Command value '/ems' is a different string and reaches the on / off item.
            ' The leading slash and the GUID in braces are what tell the two apart in the policy
            ' strings.
            SetComboBoxData(anItem.ComboBoxItems, "Enable kernel Emergency Management Services  (WinOSLdr-Drivers/SysRoot)", "ems", IncrementComboIndex(False, False))
            ' 'osdevice' leads to the device combobox, and 'systemroot' on the next line leads to
            ' the string value item.
            SetComboBoxData(anItem.ComboBoxItems, "device that contains the system root                     (WinOSLdr-Drivers/SysRoot)", "osdevice", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "path to the system root                                          (WinOSLdr-Drivers/SysRoot)", "systemroot", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "device containing the hibernation file                    (ResumeLoader-HyberFile)", "filedevice", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "path of the hibernation file                                     (ResumeLoader-HyberFile)", "filepath", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Associate a DOS device                                       (ResumeLoader-Other)", "associatedosdevice", IncrementComboIndex(False, False))
            ' 'customsettings' is the last value in the list and leads to the boolean value item.
            SetComboBoxData(anItem.ComboBoxItems, "Allow resume loader to use custom settings          (ResumeLoader-Other)", "customsettings", IncrementComboIndex(False, False))
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            ' With the counter at 0 on entry, the on / off item lands at Index 8 with
            ' SyntaxPosition 10, between data type at 9 and the first value combobox at 11.
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "on / off"
            ' The entry identifier item names these four commands in plain form, such as
            ' '/debug^14~2'. This item writes each of them with the Command GUID in braces and the
            ' '^1~2' pair.
            anItem.DependencyPolicies = "/debug{0001-000004}^1~2,/bootdebug{0001-000004}^1~2,/ems{0001-000004}^1~2,/bootems{0001-000004}^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            ' Marked IsRequired, like the entry identifier item that the same four commands name.
            anItem.IsRequired = True
            ' Takes its choices from onOffCombO_ rather than building a list, so no
            ' IncrementComboIndex call precedes it. The four entries key it to /debug, /bootdebug,
            ' /ems and /bootems in the Command combobox.
            anItem.ComboBoxItems = onOffCombO_
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "value"
            ' Several items share the DisplayName "value". They are told apart only by their
            ' DependencyPolicies, each of which names a single data type under "/set", so none of
            ' them can be picked out by DisplayName in an ExclusiveList.
            anItem.DependencyPolicies = "/set+firstmegabytepolicy{0001-000001}^1~2"
            ' The upper-case first strings below are display text only. The lower-case values
            ' usenone, useall and useprivate are not named by any other item in this table.
            anItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            anItem.IsRequired = True
            IncrementComboIndex(True, True)
            SetComboBoxData(anItem.ComboBoxItems, "USE NONE", "usenone", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "USE ALL", "useall", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "USE PRIVATE", "useprivate", IncrementComboIndex(False, False))
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "value"
            ' Same pattern as the other "value" items, keyed here to the configaccesspolicy data
            ' type.
            anItem.DependencyPolicies = "/set+configaccesspolicy{0001-000001}^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            anItem.IsRequired = True
            IncrementComboIndex(True, True)
            ' The pae and msi value lists also hold a 'default' value. Each list is built
            ' separately, so changing this one leaves the others as they are.
            SetComboBoxData(anItem.ComboBoxItems, "DEFAULT ", "default", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "DISALLOW MM CONFIG", "disallowmmconfig", IncrementComboIndex(False, False))
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "debug type"
            ' Two entries with different number pairs. One names "/dbgsettings" from the Command
            ' combobox, and the other names the "debugtype" data type under "/set".
            anItem.DependencyPolicies = "/dbgsettings{0001-000004}^14~2,/set+debugtype{0001-000001}^13~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            ' Required under both entries of its policy. Its values serial, 1394 and usb are plain
            ' lower-case strings.
            anItem.IsRequired = True
            IncrementComboIndex(True, True)
            SetComboBoxData(anItem.ComboBoxItems, "SERIAL", "serial", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "1394", "1394", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "USB", "usb", IncrementComboIndex(False, False))
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            ' With the counter at 0 on entry, this item gets Index 12 and SyntaxPosition 14,
            ' directly after debug type at 13. The four colon switches take positions 14 to 17 in
            ' line order.
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "serial debugging Port"
            ' The colon is part of the switch text. This item and the baud rate, channel and
            ' target name items all have ConcatenateTextValueToPrevText set and depend only on
            ' "/dbgsettings" from the Command list.
            anItem.Switch = "debugport:"
            ' '/dbgsettings' with the Command GUID in braces, the same entry that the baud rate,
            ' channel and target name textboxes carry.
            anItem.DependencyPolicies = "/dbgsettings{0001-000004}^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
            anItem.AutoQuote = True
            ' One of nine items in this table with ConcatenateTextValueToPrevText set. The others
            ' are the baud rate, channel and target name textboxes, the two EMS textboxes, and the
            ' path, options ID and drive textboxes.
            anItem.ConcatenateTextValueToPrevText = True
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "serial debugging baud rate"
            ' The switch ends in a colon, like the port, channel and target name switches of this
            ' group, and the typed value is flagged to join the text before it.
            anItem.Switch = "baudrate:"
            anItem.DependencyPolicies = "/dbgsettings{0001-000004}^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
            anItem.AutoQuote = True
            anItem.ConcatenateTextValueToPrevText = True
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "1394 debugging channel "
            ' 'channel:' is distinct from the data type value 'channel', which leads to the
            ' integer value item under /set.
            anItem.Switch = "channel:"
            anItem.DependencyPolicies = "/dbgsettings{0001-000004}^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
            anItem.AutoQuote = True
            anItem.ConcatenateTextValueToPrevText = True
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "USB degugging target name "
            anItem.Switch = "targetname:"
            anItem.DependencyPolicies = "/dbgsettings{0001-000004}^1~2"
            ' None of the serial port, baud rate, channel and target name textboxes is marked
            ' IsRequired.
            anItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
            anItem.AutoQuote = True
            anItem.ConcatenateTextValueToPrevText = True
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "debugger start policy"
            ' Unlike most items keyed to "/dbgsettings", this one has its own switch, "/start",
            ' and is not marked IsRequired.
            anItem.Switch = "/start"
            anItem.DependencyPolicies = "/dbgsettings{0001-000004}^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(anItem.ComboBoxItems, "ACTIVE", "active", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "AUTOENABLE", "autoenable", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "DISABLE", "disable", IncrementComboIndex(False, False))
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "ignore user-mode exceptions"
            ' '/noumex' is this checkbox's switch under /dbgsettings. The data type value
            ' 'noumex', without the slash, reaches the boolean value item under /set instead.
            anItem.Switch = "/noumex"
            anItem.DependencyPolicies = "/dbgsettings{0001-000004}^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.CheckBox
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "use BIOS settings for the Emergency Management Services configuration"
            ' The switch is the bare word 'bios', with no slash or colon.
            anItem.Switch = "bios"
            ' Plain '/emssettings^1~2' without the Command GUID, while every item of the
            ' /dbgsettings group carries '{0001-000004}'.
            anItem.DependencyPolicies = "/emssettings^1~2"
            ' This list names items by Switch text, not by DisplayName. "emsbaudrate:" and
            ' "emsport:" include their colons, and both of those items list "bios-" back.
            anItem.ExclusiveList = "emsbaudrate:-emsport:-"
            anItem.InputControlType = Declarations.InputControlTypeEnum.CheckBox
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            ' With the counter at 0 on entry, bios sits at SyntaxPosition 20, this EMS port item
            ' at 21 and the EMS baud rate item at 22.
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "EMS Port"
            anItem.Switch = "emsport:"
            anItem.DependencyPolicies = "/emssettings^1~2"
            ' Names the "bios" switch. The EMS baud rate item carries the same list, so all three
            ' EMS items stay consistent only when the switch texts match exactly.
            anItem.ExclusiveList = "bios-"
            anItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
            anItem.AutoQuote = True
            anItem.ConcatenateTextValueToPrevText = True
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "EMS baud rate"
            ' 'emsbaudrate:' is the switch. The data type 'emsbaudrate' under /set leads to the
            ' integer value item instead.
            anItem.Switch = "emsbaudrate:"
            anItem.DependencyPolicies = "/emssettings^1~2"
            anItem.ExclusiveList = "bios-"
            anItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
            anItem.AutoQuote = True
            anItem.ConcatenateTextValueToPrevText = True
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "value"
            ' Offers the same three values as the debugger start policy combobox. This one is
            ' keyed to the debugstart data type under "/set" and is marked IsRequired, while the
            ' "/start" item is not.
            anItem.DependencyPolicies = "/set+debugstart{0001-000001}^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            anItem.IsRequired = True
            IncrementComboIndex(True, True)
            SetComboBoxData(anItem.ComboBoxItems, "ACTIVE", "active", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "AUTOENABLE", "autoenable", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "DISABLE", "disable", IncrementComboIndex(False, False))
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "value"
            anItem.DependencyPolicies = "/set+driverloadfailurepolicy{0001-000001}^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            anItem.IsRequired = True
            IncrementComboIndex(True, True)
            ' The display texts 'Fatal' and 'Use Error Control' differ in case and spacing from
            ' the values 'fatal' and 'useerrorcontrol'. Only the second strings are the values.
            SetComboBoxData(anItem.ComboBoxItems, "Fatal", "fatal", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Use Error Control", "useerrorcontrol", IncrementComboIndex(False, False))
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "value"
            ' Keyed to 'pae', one of the data types that take their value from a list built here
            ' rather than from the integer or boolean items.
            anItem.DependencyPolicies = "/set+pae{0001-000001}^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            anItem.IsRequired = True
            IncrementComboIndex(True, True)
            ' 'default' is also the first value of the msi list below and of the
            ' configaccesspolicy list above.
            SetComboBoxData(anItem.ComboBoxItems, "Default", "default", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Force Enable", "forceenable", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Force Disable", "forcedisable", IncrementComboIndex(False, False))
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "value"
            anItem.DependencyPolicies = "/set+nx{0001-000001}^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            anItem.IsRequired = True
            IncrementComboIndex(True, True)
            SetComboBoxData(anItem.ComboBoxItems, "OptIn", "optin", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "OptOut", "optout", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Always On", "alwayson", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Always Off", "alwaysoff", IncrementComboIndex(False, False))
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "value"
            ' The msi list has two values, default and forcedisable, one fewer than the pae list,
            ' which adds forceenable.
            anItem.DependencyPolicies = "/set+msi{0001-000001}^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            anItem.IsRequired = True
            IncrementComboIndex(True, True)
            SetComboBoxData(anItem.ComboBoxItems, "Default", "default", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Force Disable", "forcedisable", IncrementComboIndex(False, False))
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "value"
            ' Keyed to 'safeboot'. The neighbouring data type 'safebootalternateshell' is a
            ' different string and leads to the boolean value item.
            anItem.DependencyPolicies = "/set+safeboot{0001-000001}^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            anItem.IsRequired = True
            IncrementComboIndex(True, True)
            SetComboBoxData(anItem.ComboBoxItems, "Minimal", "minimal", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Network", "network", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "dsrepair", "DsRepair", IncrementComboIndex(False, False))
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            ' The DisplayName 'policy value' differs from the other value comboboxes, which are
            ' all named 'value'.
            anItem.DisplayName = "policy value"
            anItem.DependencyPolicies = "/set+bootstatuspolicy{0001-000001}^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            anItem.IsRequired = True
            IncrementComboIndex(True, True)
            SetComboBoxData(anItem.ComboBoxItems, "Display All Failures", "displayallfailures", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Ignore All Failures", "ignoreallfailures", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Ignore Shutdown Failures", "ignoreshutdownfailures", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Ignore Boot Failures", "ignorebootfailures", IncrementComboIndex(False, False))
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            ' The DisplayName is 'Basic / extended', while the data type it serves is 'testmix'.
            anItem.DisplayName = "Basic / extended"
            anItem.DependencyPolicies = "/set+testmix{0001-000001}^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            anItem.IsRequired = True
            IncrementComboIndex(True, True)
            SetComboBoxData(anItem.ComboBoxItems, "basic", "basic", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "extended", "extended", IncrementComboIndex(False, False))
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            ' With the counter at 0 on entry, this item gets Index 29 and SyntaxPosition 31. The
            ' add first / add last / remove item follows at 32.
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "entry identifier list"
            ' Mixes plain Command entries (/bootsequence, /toolsdisplayorder, /displayorder,
            ' /enum) with "/set" plus data-type entries. Each names the Command GUID or the
            ' data-type GUID in braces to match the combobox its value comes from.
            anItem.DependencyPolicies = "/bootsequence{0001-000004}^1~2,/toolsdisplayorder{0001-000004}^1~2,/displayorder{0001-000004}^1~2,/enum{0001-000004}^1~2,/set+inherit{0001-000001}^1~2,/set+recoverysequence{0001-000001}^1~2,/set+toolsdisplayorder{0001-000001}^1~2,/set+displayorder{0001-000001}^1~2,/set+bootsequence{0001-000001}^1~2"
            ' A combobox offering the same twelve identifiers. Unlike the entry identifier and ID
            ' items, it does not set AutoQuote.
            anItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            ' Required under all nine entries of its policy.
            anItem.IsRequired = True
            IncrementComboIndex(True, True)
            SetComboBoxData(anItem.ComboBoxItems, "additional options required by the boot manager for RAM disk devices", "{ramdiskoptions}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "firmware boot manager entry", "{fwbootmgr}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "global debugger settings inheritable by any boot application entry", "{dbgsettings}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "global EMS settings inheritable by any boot application entry", "{emssettings}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "global RAM defect list inheritable by any boot application entry", "{badmemory}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "global settings that should be inherited by all boot application entries", "{globalsettings}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "global settings that should be inherited by all Windows boot loader app entries", "{bootloadersettings}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "global settings inherited by all Windows resume from hibernation application entries", "{resumeloadersettings}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "memory diagnostic application entry", "{memdiag}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "OS loader (Ntldr)", "{ntldr}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "virtual ID corresponding to the OS boot entry for the currently running OS", "{current}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Windows boot manager entry", "{bootmgr}", IncrementComboIndex(False, False))
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "add first / add last / remove"
            ' Limited to the three order-list commands. Its values are switches, "/addfirst",
            ' "/addlast" and "/remove", and the item is not marked IsRequired.
            anItem.DependencyPolicies = "/bootsequence{0001-000004}^1~2,/toolsdisplayorder{0001-000004}^1~2,/displayorder{0001-000004}^1~2"
            ' Only the three order-list Command values are named, each with the Command GUID. The
            ' data type values 'bootsequence', 'displayorder' and 'toolsdisplayorder' under /set
            ' are not named here.
            anItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            anItem.AutoQuote = True
            IncrementComboIndex(True, True)
            SetComboBoxData(anItem.ComboBoxItems, "Add the entry identifier to the top of the boot sequence", "/addfirst", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Add the entry identifier to the end of the boot sequence", "/addlast", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Remove the specified entry identifier from the boot sequence", "/remove", IncrementComboIndex(False, False))
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "ID"
            ' Offers the same identifier values as the entry identifier item, keyed to the
            ' resumeobject and default data types under "/set".
            anItem.DependencyPolicies = "/set+resumeobject{0001-000001}^1~2,/set+default{0001-000001}^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            anItem.IsRequired = True
            anItem.AutoQuote = True
            IncrementComboIndex(True, True)
            SetComboBoxData(anItem.ComboBoxItems, "additional options required by the boot manager for RAM disk devices", "{ramdiskoptions}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "firmware boot manager entry", "{fwbootmgr}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "global debugger settings inheritable by any boot application entry", "{dbgsettings}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "global EMS settings inheritable by any boot application entry", "{emssettings}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "global RAM defect list inheritable by any boot application entry", "{badmemory}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "global settings that should be inherited by all boot app entries", "{globalsettings}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "global settings that should be inherited by all Windows boot loader app entries", "{bootloadersettings}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "global settings inherited by all Windows resume from hibernation app entries", "{resumeloadersettings}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "memory diagnostic application entry", "{memdiag}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "OS loader (Ntldr)", "{ntldr}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "virtual ID corresponding to the OS boot entry for the currently running OS", "{current}", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Windows boot manager entry", "{bootmgr}", IncrementComboIndex(False, False))
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "string value"
            ' Names the data types that take text. Each entry uses the "/set+name{0001-000001}"
            ' form, and the browse dialog type is FileOpen_Folder.
            anItem.DependencyPolicies = "/set+locale{0001-000001}^1~2,/set+targetname{0001-000001}^1~2,/set+filepath{0001-000001}^1~2,/set+systemroot{0001-000001}^1~2,/set+dbgtransport{0001-000001}^1~2,/set+kernel{0001-000001}^1~2,/set+hal{0001-000001}^1~2,/set+loadoptions{0001-000001}^1~2,/set+ramdisksdipath{0001-000001}^1~2,/set+path{0001-000001}^1~2,/set+description{0001-000001}^1~2"
            ' A textbox, so the value is typed or browsed rather than picked from a list.
            anItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
            ' FileOpen_Folder is used by this item alone in this table. The store, backup file
            ' name and path items use FileOpen, and the file name item uses FileSave.
            anItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen_Folder
            anItem.IsRequired = True
            anItem.AutoQuote = True
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "integer list"
            ' The only data type named here is badmemorylist. Unlike the string and integer items,
            ' AutoQuote is not set.
            anItem.DependencyPolicies = "/set+badmemorylist{0001-000001}^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
            anItem.IsRequired = True
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "integer value"
            ' Names the data types that take an integer value. If a data type moves between this
            ' item, the string item and the boolean item, its "/set+name{0001-000001}" entry must
            ' move with it. Editing the data-type list alone does not move it.
            anItem.DependencyPolicies = "/set+clustermodeaddressing{0001-000001}^1~2,/set+emsport{0001-000001}^1~2,/set+emsbaudrate{0001-000001}^1~2,/set+truncatememory{0001-000001}^1~2,/set+debugport{0001-000001}^1~2,/set+debugaddress{0001-000001}^1~2,/set+channel{0001-000001}^1~2,/set+baudrate{0001-000001}^1~2,/set+removememory{0001-000001}^1~2,/set+increaseuserva{0001-000001}^1~2,/set+perfmem{0001-000001}^1~2,/set+restrictapiccluster{0001-000001}^1~2,/set+numproc{0001-000001}^1~2,/set+configflags{0001-000001}^1~2,/set+passcount{0001-000001}^1~2,/set+ramdisktftpclientport{0001-000001}^1~2,/set+ramdiskimageoffset{0001-000001}^1~2,/set+ramdiskimagelength{0001-000001}^1~2,/set+timeout{0001-000001}^1~2,/set+emsport{0001-000001}^1~2,/set+emsbauderate{0001-000001}^1~2,/set+truncatememory{0001-000001}^1~2,/set+debugport{0001-000001}^1~2,/set+debugaddress{0001-000001}^1~2,/set+channel{0001-000001}^1~2,/set+baudrate{0001-000001}^1~2"
            ' A required textbox. Every data type named in its policy reaches it through '/set'
            ' with the data type GUID.
            anItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
            anItem.IsRequired = True
            anItem.AutoQuote = True
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "device"
            ' The "{0001-000003}" parts of the path, options ID and drive items carry this GUID.
            ' They pair it with "file=", "ramdisk=" or "partition=" from the list below.
            anItem.GUID = "0001-000003"
            ' Five data types reach this combobox: associatedosdevice, filedevice, osdevice,
            ' ramdisksdidevice and device, each through '/set' with the data type GUID.
            anItem.DependencyPolicies = "/set+associatedosdevice{0001-000001}^1~2,/set+filedevice{0001-000001}^1~2,/set+osdevice{0001-000001}^1~2,/set+ramdisksdidevice{0001-000001}^1~2,/set+device{0001-000001}^1~2"
            anItem.ForceTextValueColorToSwitchColor = True
            anItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            ' Required. Unlike the path, options ID and drive items that follow, it is not marked
            ' AutoQuote.
            anItem.IsRequired = True
            IncrementComboIndex(True, True)
            SetComboBoxData(anItem.ComboBoxItems, "boot", "boot", IncrementComboIndex(False, False))
            ' The trailing "=" is part of the value. It is repeated exactly, for example as
            ' "partition={0001-000003}", in the DependencyPolicies of the path, options ID and
            ' drive items. "boot" has no "=", and no item in this table names it.
            SetComboBoxData(anItem.ComboBoxItems, "partition", "partition=", IncrementComboIndex(False, False))
            ' 'file=' is named by the path item only.
            SetComboBoxData(anItem.ComboBoxItems, "file", "file=", IncrementComboIndex(False, False))
            ' 'ramdisk=' is the one value named by two items, the path and the options ID.
            SetComboBoxData(anItem.ComboBoxItems, "ramdisk", "ramdisk=", IncrementComboIndex(False, False))
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            ' With the counter at 0 on entry, the path item gets Index 36 and SyntaxPosition 38,
            ' one above the device combobox at 37. The options ID and drive items follow at 39 and
            ' 40. Positions follow line order, so each of these items flagged to join the text
            ' before it comes after the device value.
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "[ parent ] and path"
            ' Both entries keep the "=" so that they match the device combobox values letter for
            ' letter, since "file" alone is not one of its values. The item is flagged to join the
            ' preceding text.
            anItem.DependencyPolicies = "file={0001-000003}^1~2,ramdisk={0001-000003}^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
            ' FileOpen, the same dialog kind as the store and backup file name items.
            anItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            anItem.IsRequired = True
            anItem.AutoQuote = True
            anItem.ConcatenateTextValueToPrevText = True
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "options ID"
            ' The switch is a bare comma. Both ConcatenateSwitchToPrevText and
            ' ConcatenateTextValueToPrevText are set, so the comma and the options ID are both
            ' flagged to join the text before them. Only "ramdisk=" is named, not "file=".
            anItem.Switch = ","
            anItem.DependencyPolicies = "ramdisk={0001-000003}^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
            anItem.IsRequired = True
            anItem.AutoQuote = True
            ' The only item in this table with ConcatenateSwitchToPrevText set.
            anItem.ConcatenateSwitchToPrevText = True
            anItem.ConcatenateTextValueToPrevText = True
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "drive"
            ' Named only under "partition=". Like the path item, it is flagged to join the
            ' preceding text.
            anItem.DependencyPolicies = "partition={0001-000003}^1~2"
            ' A required, quoted textbox, and the one item that 'partition=' names.
            anItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
            anItem.IsRequired = True
            anItem.AutoQuote = True
            anItem.ConcatenateTextValueToPrevText = True
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "Value"
            ' One entry per data-type value, each ending in "^2~0", plus a final
            ' "/set+{0001-000001}" entry ending in "^0~2". These number pairs differ from those of
            ' every other item in this table. A data type added to the list in the "data type"
            ' item needs a matching entry here as well.
            anItem.DependencyPolicies = "inherit{0001-000001}^2~0,device{0001-000001}^2~0,path{0001-000001}^2~0,description{0001-000001}^2~0,customsettings{0001-000001}^2~0,associatedosdevice{0001-000001}^2~0,filepath{0001-000001}^2~0,filedevice{0001-000001}^2~0,systemroot{0001-000001}^2~0,osdevice{0001-000001}^2~0,ems{0001-000001}^2~0,driverloadfailurepolicy{0001-000001}^2~0,removememory{0001-000001}^2~0,pae{0001-000001}^2~0,nx{0001-000001}^2~0,nolowmem{0001-000001}^2~0,increaseuserva{0001-000001}^2~0,perfmem{0001-000001}^2~0,debug{0001-000001}^2~0,dbgtransport{0001-000001}^2~0,vga{0001-000001}^2~0,msi{0001-000001}^2~0,usefirmwarepcisettings{0001-000001}^2~0,kernel{0001-000001}^2~0,halbreakpoint{0001-000001}^2~0,hal{0001-000001}^2~0,detecthal{0001-000001}^2~0,usephysicaldestination{0001-000001}^2~0,restrictapiccluster{0001-000001}^2~0,onecpu{0001-000001}^2~0,numproc{0001-000001}^2~0,maxproc{0001-000001}^2~0,configflags{0001-000001}^2~0,clustermodeaddressing{0001-000001}^2~0,optionsedit{0001-000001}^2~0,loadoptions{0001-000001}^2~0,advancedoptions{0001-000001}^2~0,winpe{0001-000001}^2~0,sos{0001-000001}^2~0,safebootalternateshell{0001-000001}^2~0,safeboot{0001-000001}^2~0,quietboot{0001-000001}^2~0,resumeobject{0001-000001}^2~0,nocrashautoreboot{0001-000001}^2~0,lastknowngood{0001-000001}^2~0,bootstatuspolicy{0001-000001}^2~0,bootlog{0001-000001}^2~0,testmix{0001-000001}^2~0,passcount{0001-000001}^2~0,ramdisktftpclientport{0001-000001}^2~0,ramdisksdipath{0001-000001}^2~0,ramdisksdidevice{0001-000001}^2~0,ramdiskimageoffset{0001-000001}^2~0,ramdiskimagelength{0001-000001}^2~0,exportascd{0001-000001}^2~0,toolsdisplayorder{0001-000001}^2~0,displayorder{0001-000001}^2~0,displaybootmenu{0001-000001}^2~0,resumeobject{0001-000001}^2~0,resume{0001-000001}^2~0,timeout{0001-000001}^2~0,default{0001-000001}^2~0,bootsequence{0001-000001}^2~0,testsigning{0001-000001}^2~0,recoverysequence{0001-000001}^2~0,recoveryenabled{0001-000001}^2~0,locale{0001-000001}^2~0,extendedinput{0001-000001}^2~0,firstmegabytepolicy{0001-000001}^2~0,configaccesspolicy{0001-000001}^2~0,emsport{0001-000001}^2~0,emsbaudrate{0001-000001}^2~0,bootems{0001-000001}^2~0,truncatememory{0001-000001}^2~0,badmemorylist{0001-000001}^2~0,badmemoryaccess{0001-000001}^2~0,targetname{0001-000001}^2~0,noumex{0001-000001}^2~0,debugport{0001-000001}^2~0,debugstart{0001-000001}^2~0,debugtype{0001-000001}^2~0,debugaddress{0001-000001}^2~0,channel{0001-000001}^2~0,bootdebug{0001-000001}^2~0,baudrate{0001-000001}^2~0,novesa{0001-000001}^2~0,graphicsmodedisabled{0001-000001}^2~0,/set+{0001-000001}^0~2"
            ' A required, quoted textbox. Its policy is written unlike any other item's: bare data
            ' type names come before the data type GUID, instead of '/set+name'.
            anItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
            anItem.IsRequired = True
            anItem.AutoQuote = True
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "boolean value"
            anItem.GUID = "0001-000002"
            ' Names the data types that take a yes/no value. Each entry uses the same
            ' "/set+name{0001-000001}^1~2" form as the integer and string items, so a data type
            ' belongs in exactly one of these lists for its value kind.
            anItem.DependencyPolicies = "/set+safebootalternateshell{0001-000001}^1~2,/set+customsettings{0001-000001}^1~2,/set+ems{0001-000001}^1~2,/set+nolowmem{0001-000001}^1~2,/set+debug{0001-000001}^1~2,/set+vga{0001-000001}^1~2,/set+usefirmwarepcisettings{0001-000001}^1~2,/set+halbreakpoint{0001-000001}^1~2,/set+detecthal{0001-000001}^1~2,/set+usephysicaldestination{0001-000001}^1~2,/set+onecpu{0001-000001}^1~2,/set+maxproc{0001-000001}^1~2,/set+optionsedit{0001-000001}^1~2,/set+advancedoptions{0001-000001}^1~2,/set+winpe{0001-000001}^1~2,/set+sos{0001-000001}^1~2,/set+quietboot{0001-000001}^1~2,/set+nocrashautoreboot{0001-000001}^1~2,/set+lastknowngood{0001-000001}^1~2,/set+bootlog{0001-000001}^1~2,/set+exportascd{0001-000001}^1~2,/set+displaybootmenu{0001-000001}^1~2,/set+resume{0001-000001}^1~2,/set+testsigning{0001-000001}^1~2,/set+recoveryenabled{0001-000001}^1~2,/set+extendedinput{0001-000001}^1~2,/set+bootems{0001-000001}^1~2,/set+badmemoryaccess{0001-000001}^1~2,/set+noumex{0001-000001}^1~2,/set+bootdebug{0001-000001}^1~2,/set+graphicsmodedisabled{0001-000001}^1~2,/set+novesa{0001-000001}^1~2"
            ' Some data types that lead here have Command values or switches of the same word:
            ' 'bootdebug', 'ems' and 'noumex' here, against '/bootdebug' and '/ems', which lead to
            ' the on / off item, and '/noumex', the switch of the user-mode exceptions checkbox.
            anItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            anItem.IsRequired = True
            ' Takes its choices from yesNoCombO_ instead of a list built here, which is why no
            ' IncrementComboIndex call precedes it.
            anItem.ComboBoxItems = yesNoCombO_
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            ' Named only under /delete, as a checkbox with the switch "/f".
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "forcefully delete entries with well-known IDs"
            ' '/f' is a checkbox switch that carries no value, and it is not required.
            anItem.Switch = "/f"
            anItem.DependencyPolicies = "/delete^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.CheckBox
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "clean up"
            ' Offered only under /delete, like the /f checkbox above it. No ExclusiveList links
            ' the two.
            anItem.DependencyPolicies = "/delete^1~2"
            anItem.ForceTextValueColorToSwitchColor = True
            anItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            ' The values are the switches "/cleanup" and "/nocleanup". The item is not marked
            ' IsRequired, unlike the required description item that follows.
            SetComboBoxData(anItem.ComboBoxItems, "Delete entry and remove it from display order", "/cleanup", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Delete entry without removing it from the display order", "/nocleanup", IncrementComboIndex(False, False))
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "description"
            ' Required under both /copy and /create, with the switch "/d".
            anItem.Switch = "/d"
            ' Offered under /copy and /create, both of which the entry identifier item also names.
            anItem.DependencyPolicies = "/copy^1~2,/create^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
            anItem.IsRequired = True
            anItem.AutoQuote = True
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "make new entry an application"
            ' '/application' is one of the two switches that the application type combobox keys
            ' on, as '/application^13~2'.
            anItem.Switch = "/application"
            anItem.DependencyPolicies = "/create^1~2"
            ' Each of the three /create checkboxes names the other two switches in its
            ' ExclusiveList. Adding a fourth kind of new entry means adding its switch to all
            ' three lists and giving it a list that names them.
            anItem.ExclusiveList = "/inherit-/device-"
            anItem.InputControlType = Declarations.InputControlTypeEnum.CheckBox
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "new entry must be an inherit entry"
            ' '/inherit' is named by both the application type combobox and the device textbox
            ' below.
            anItem.Switch = "/inherit"
            anItem.DependencyPolicies = "/create^1~2"
            ' Same pattern as the /application checkbox. The order of the names inside the list
            ' differs, while the set of names is the same.
            anItem.ExclusiveList = "/device-/application-"
            anItem.InputControlType = Declarations.InputControlTypeEnum.CheckBox
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "new entry must be an additional device options entry"
            anItem.Switch = "/device"
            anItem.DependencyPolicies = "/create^1~2"
            anItem.ExclusiveList = "/inherit-/application-"
            anItem.InputControlType = Declarations.InputControlTypeEnum.CheckBox
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "application type"
            ' Keyed to the /application and /inherit checkbox switches, not to a Command value.
            ' The two entries carry different number pairs.
            anItem.DependencyPolicies = "/application^13~2,/inherit^14~2"
            ' "-device-" matches by DisplayName, and two items in this table carry the DisplayName
            ' "device": the combobox with GUID 0001-000003 and the textbox that lists
            ' "-application type-" back. Keep this in mind before renaming either one.
            anItem.ExclusiveList = "-device-"
            anItem.ForceTextValueColorToSwitchColor = True
            ' A combobox that is not required. Its eight values are single lower-case words.
            anItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(anItem.ComboBoxItems, "Boot sector application", "bootsector", IncrementComboIndex(False, False))
            ' This list shares 'osloader', 'resume' and 'bootmgr' as values with the type of
            ' entries list. Each list is built separately, so editing one changes nothing in the
            ' other.
            SetComboBoxData(anItem.ComboBoxItems, "Windows Vista OS loader", "osloader", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Resume application", "resume", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "startup", "startup", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Boot manager", "bootmgr", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Firmware boot manager", "fwbootmgr", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "Memory diagnostic application", "memdiag", IncrementComboIndex(False, False))
            SetComboBoxData(anItem.ComboBoxItems, "OS loader that shipped with earlier Windows OS", "ntldr", IncrementComboIndex(False, False))
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "device"
            ' Only the /inherit switch is named here. This item and the application type item name
            ' each other in their ExclusiveList.
            anItem.DependencyPolicies = "/inherit^1~2"
            anItem.ExclusiveList = "-application type-"
            ' An optional, quoted textbox that takes typed text. It shares the DisplayName
            ' 'device' with the device combobox, whose values are 'partition=' and the like.
            anItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
            anItem.AutoQuote = True
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            anItem = InitializeMyCommandItem
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            anItem.Index = ItemsInCollection
            anItem.DisplayName = "Display entry identifiers in full"
            ' Named only under /enum, as a checkbox with the switch "/v".
            anItem.Switch = "/v"
            anItem.DependencyPolicies = "/enum^1~2"
            anItem.InputControlType = Declarations.InputControlTypeEnum.CheckBox
            anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            anItem.SyntaxPosition = p
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = anItem
            '==========================================================================================================================================================================================================================
            Dim aHelpItem As New MyCommandItem
            ' The help item starts from New MyCommandItem rather than InitializeMyCommandItem and
            ' takes its colour from globalHelpItemBackgroundColoR_. It still goes through the same
            ' index, position and array steps, so it lands at Index 50 with the highest
            ' SyntaxPosition.
            ItemsInCollection = ItemsInCollection + 1
            p += 1
            aHelpItem.Index = ItemsInCollection
            aHelpItem.DisplayName = "Help"
            ' Neither this item nor the Command combobox sets DependencyPolicies. Every other item
            ' in the table does.
            aHelpItem.Switch = "/?"
            aHelpItem.ExecuteOnDBLClick = True
            aHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            ' IsHelpItem and ExecuteOnDBLClick are set on this item only, within this table.
            aHelpItem.IsHelpItem = True
            ' With the counter at 0 on entry, p has reached 52 here, one above the 51 taken by the
            ' full-identifier checkbox.
            aHelpItem.SyntaxPosition = p
            ' This last ReDim Preserve gives the array 51 slots, with upper bound 50.
            ReDim Preserve f_results.Item(ItemsInCollection)
            f_results.Item(ItemsInCollection) = aHelpItem
            '==========================================================================================================================================================================================================================
            f_results.Count = ItemsInCollection + 1

            ' Count was set from the final index just before this: 50 + 1 = 51 items. It is set
            ' after all blocks, so a block added above is counted without any further edit.
            Return f_results
    End Function

End Module
