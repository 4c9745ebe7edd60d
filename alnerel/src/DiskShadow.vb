''' <summary>
''' Builds the menu tree of command items for DiskShadow's writer, set, list, load-metadata and
''' revert commands, each returned as a MyCommandItemCollection. The writer, set and list builders
''' produce branch menus; most of their entries carry a nested collection, which they get by calling
''' a leaf builder. Each leaf builder marks its collection IsEndOfBranch and holds input fields
''' followed by a help item. All builders share globalNextSyntaxPosition_: each one raises it on
''' entry, and the branch builders reset it to their own value before each entry, so every nested
''' builder starts from the same base. Items are appended one at a time by growing the Item array
''' with ReDim Preserve, and Count is set at the end.
''' </summary>
Module DiskShadow_Writer
  ''' <summary>
  ''' Returns the writer branch: "exclude" and "verify" entries, each with a nested leaf collection,
  ''' then a help entry. The result is filled through the function's implicit result variable, so no
  ''' Return statement is needed.
  ''' </summary>
  Public Function InitializeDiskShadowWriterData() As MyCommandItemCollection

    ' True marks this as a menu of alternatives. The leaf collections set it False instead,
    ' because their fields are filled in together.
    InitializeDiskShadowWriterData.ExtractDataOfSelectedItemOnly = True
    ' -1 is one below the first valid index, 0.
    InitializeDiskShadowWriterData.CurrentlySelectedItemIndex = -1

    ' The pointer starts at -1 so the first += 1 gives index 0. It always equals the index of the
    ' last filled slot, which is why Count is set to pointer + 1.
    Dim myItemIndexPointer As Integer = -1
    ' Worked example: if the global is 4 on entry, it becomes 5, and every entry of this menu gets
    ' SyntaxPosition 5.
    globalNextSyntaxPosition_ += 1

    ' add subcommand item 
    Dim localSyntaxPosition As Integer = globalNextSyntaxPosition_
    myItemIndexPointer += 1
    ' The reset must come before the nested builder call below, because that call raises the
    ' global. Without it, later siblings would start from a higher base.
    globalNextSyntaxPosition_ = localSyntaxPosition
    ' ReDim Preserve grows the array to pointer + 1 slots and keeps the earlier entries. This
    ' entry is then filled field by field, directly in its slot.
    ReDim Preserve InitializeDiskShadowWriterData.Item(myItemIndexPointer)
    InitializeDiskShadowWriterData.Item(myItemIndexPointer).DisplayName = "exclude"
    InitializeDiskShadowWriterData.Item(myItemIndexPointer).FullName = "Exclude writer or component from the backup or restore procedure"
    InitializeDiskShadowWriterData.Item(myItemIndexPointer).SyntaxPosition = localSyntaxPosition
    InitializeDiskShadowWriterData.Item(myItemIndexPointer).Switch = "exclude"
    InitializeDiskShadowWriterData.Item(myItemIndexPointer).Index = myItemIndexPointer
    ' The nested builder runs now. In the example it sees 5, raises the global to 6, and gives its
    ' text item position 7 and its help item position 8.
    InitializeDiskShadowWriterData.Item(myItemIndexPointer).SubCommandsCollection = DiskShadow_Writer_Exclude.InitializeDiskShadowWriterExcludeData()

    ' add subcommand item 
    myItemIndexPointer += 1
    ' This undoes the exclude builder's increment (6 back to 5), so the verify entry's nested
    ' collection gets the same positions, 7 and 8, as exclude's.
    globalNextSyntaxPosition_ = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowWriterData.Item(myItemIndexPointer)
    InitializeDiskShadowWriterData.Item(myItemIndexPointer).DisplayName = "verify"
    InitializeDiskShadowWriterData.Item(myItemIndexPointer).FullName = "Verify that the specified writer or component is included in the backup or restore procedure"
    InitializeDiskShadowWriterData.Item(myItemIndexPointer).SyntaxPosition = localSyntaxPosition
    InitializeDiskShadowWriterData.Item(myItemIndexPointer).Switch = "verify"
    InitializeDiskShadowWriterData.Item(myItemIndexPointer).Index = myItemIndexPointer
    ' "verify" reuses the exclude builder, so both entries offer the same single required text
    ' field. Each entry gets the result of its own call.
    InitializeDiskShadowWriterData.Item(myItemIndexPointer).SubCommandsCollection = DiskShadow_Writer_Exclude.InitializeDiskShadowWriterExcludeData()

    ' add Help Item
    myItemIndexPointer += 1
    ' No nested call follows the help entry. Because of this reset, the caller finds the global at
    ' this menu's value (5 in the example), not at the nested value.
    globalNextSyntaxPosition_ = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowWriterData.Item(myItemIndexPointer)
    InitializeDiskShadowWriterData.Item(myItemIndexPointer).DisplayName = "Help"
    InitializeDiskShadowWriterData.Item(myItemIndexPointer).SyntaxPosition = localSyntaxPosition
    InitializeDiskShadowWriterData.Item(myItemIndexPointer).Switch = "/?"
    InitializeDiskShadowWriterData.Item(myItemIndexPointer).Index = myItemIndexPointer
    ' The help entry runs on double click. It has no FullName and no nested collection.
    InitializeDiskShadowWriterData.Item(myItemIndexPointer).ExecuteOnDBLClick = True
    ' 3 here: exclude, verify and Help.
    InitializeDiskShadowWriterData.Count = myItemIndexPointer + 1

  End Function

End Module
Module DiskShadow_Writer_Exclude
  ''' <summary>
  ''' Returns the leaf collection for "exclude" and "verify": one required text field followed by a
  ''' help item.
  ''' </summary>
  Public Function InitializeDiskShadowWriterExcludeData() As MyCommandItemCollection
    Dim itm As MyCommandItem
    ' False, together with IsEndOfBranch below, marks this as a final level whose items are filled
    ' in together rather than chosen between.
    InitializeDiskShadowWriterExcludeData.ExtractDataOfSelectedItemOnly = False
    InitializeDiskShadowWriterExcludeData.IsEndOfBranch = True
    InitializeDiskShadowWriterExcludeData.CurrentlySelectedItemIndex = -1

    Dim myItemIndexPointer As Integer = -1
    ' Unlike the branch builders, the leaf builders never write the global back after this point.
    ' Their own positions advance only in localSyntaxPosition.
    globalNextSyntaxPosition_ += 1

    ' add excludable writer info item 
    Dim localSyntaxPosition As Integer = globalNextSyntaxPosition_
    itm = InitializeMyCommandItem()
    myItemIndexPointer += 1
    ' Each item first advances the local position. Example: if the global is 5 on entry, it
    ' becomes 6, the text item gets 7 and the help item gets 8.
    localSyntaxPosition += 1
    itm.Index = myItemIndexPointer
    ' The item has no Switch, so the only value it contributes is what the user types.
    itm.DisplayName = "Writer ID /Component" ' GuiD Enclosed in {}
    itm.InputControlType = InputControlTypeEnum.TextBox
    itm.IsRequired = True
    ' AutoQuote is set on free-text fields such as this one, whose typed value may contain spaces.
    itm.AutoQuote = True
    ' Input items use the group-1 background, while the help item below uses the help background.
    itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    itm.SyntaxPosition = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowWriterExcludeData.Item(myItemIndexPointer)
    InitializeDiskShadowWriterExcludeData.Item(myItemIndexPointer) = itm

    ' add Help Item
    Dim hlpitm As New MyCommandItem
    myItemIndexPointer += 1
    localSyntaxPosition += 1
    hlpitm.Index = myItemIndexPointer
    hlpitm.DisplayName = "Help"
    hlpitm.Switch = "/?"
    hlpitm.ExecuteOnDBLClick = True
    hlpitm.PermanentBgColor = globalHelpItemBackgroundColoR_
    hlpitm.IsHelpItem = True
    hlpitm.SyntaxPosition = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowWriterExcludeData.Item(myItemIndexPointer)
    InitializeDiskShadowWriterExcludeData.Item(myItemIndexPointer) = hlpitm

    ' 2 here: the text field and Help.
    InitializeDiskShadowWriterExcludeData.Count = myItemIndexPointer + 1

  End Function

End Module

Module DiskShadow_Set
  ''' <summary>
  ''' Returns the "set" branch: context, list settings, options, metadata and verbose entries, then
  ''' Help. The nested builders for context, options, metadata and verbose are each called after the
  ''' global is reset to this menu's value.
  ''' </summary>
  Public Function InitializeDiskShadowSetData() As MyCommandItemCollection

    InitializeDiskShadowSetData.ExtractDataOfSelectedItemOnly = True
    InitializeDiskShadowSetData.CurrentlySelectedItemIndex = -1

    Dim myItemIndexPointer As Integer = -1
    globalNextSyntaxPosition_ += 1

    ' add subcommand item 
    Dim localSyntaxPosition As Integer = globalNextSyntaxPosition_
    myItemIndexPointer += 1
    ' Same reset-before-call pattern as the writer branch, so each of the four nested builders
    ' starts from an identical base.
    globalNextSyntaxPosition_ = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowSetData.Item(myItemIndexPointer)
    InitializeDiskShadowSetData.Item(myItemIndexPointer).DisplayName = "context"
    InitializeDiskShadowSetData.Item(myItemIndexPointer).FullName = "Set the context for shadow copy creation "
    InitializeDiskShadowSetData.Item(myItemIndexPointer).SyntaxPosition = localSyntaxPosition
    InitializeDiskShadowSetData.Item(myItemIndexPointer).Switch = "context"
    InitializeDiskShadowSetData.Item(myItemIndexPointer).Index = myItemIndexPointer
    ' The nested context collection is built now and raises the global once. The reset before the
    ' next entry undoes this.
    InitializeDiskShadowSetData.Item(myItemIndexPointer).SubCommandsCollection = DiskShadow_Set_Context.InitializeDiskShadowSetContextData()

    ' add subcommand item 
    myItemIndexPointer += 1
    globalNextSyntaxPosition_ = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowSetData.Item(myItemIndexPointer)
    ' The display text contains a space, and this entry sets no Switch.
    InitializeDiskShadowSetData.Item(myItemIndexPointer).DisplayName = "list settings"
    InitializeDiskShadowSetData.Item(myItemIndexPointer).FullName = " list all current settings"
    InitializeDiskShadowSetData.Item(myItemIndexPointer).SyntaxPosition = localSyntaxPosition
    InitializeDiskShadowSetData.Item(myItemIndexPointer).Index = myItemIndexPointer
    ' "list settings" has no Switch and no nested collection. It acts only through double click.
    InitializeDiskShadowSetData.Item(myItemIndexPointer).ExecuteOnDBLClick = True

    ' add subcommand item 
    myItemIndexPointer += 1
    globalNextSyntaxPosition_ = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowSetData.Item(myItemIndexPointer)
    InitializeDiskShadowSetData.Item(myItemIndexPointer).DisplayName = "options"
    InitializeDiskShadowSetData.Item(myItemIndexPointer).FullName = "Set options for shadow copy creation "
    InitializeDiskShadowSetData.Item(myItemIndexPointer).SyntaxPosition = localSyntaxPosition
    ' The Switch is "option", while DisplayName is "options". Code that reads Switch sees the
    ' singular form.
    InitializeDiskShadowSetData.Item(myItemIndexPointer).Switch = "option"
    InitializeDiskShadowSetData.Item(myItemIndexPointer).Index = myItemIndexPointer
    ' The options builder adds six items, but only one increment touches the global. Sibling
    ' positions are therefore unaffected beyond the reset.
    InitializeDiskShadowSetData.Item(myItemIndexPointer).SubCommandsCollection = DiskShadow_Set_Options.InitializeDiskShadowSetOptionsData()

    ' add subcommand item 
    myItemIndexPointer += 1
    globalNextSyntaxPosition_ = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowSetData.Item(myItemIndexPointer)
    InitializeDiskShadowSetData.Item(myItemIndexPointer).DisplayName = "metadata"
    InitializeDiskShadowSetData.Item(myItemIndexPointer).FullName = " Set the name and location of the shadow creation metadata file"
    InitializeDiskShadowSetData.Item(myItemIndexPointer).SyntaxPosition = localSyntaxPosition
    InitializeDiskShadowSetData.Item(myItemIndexPointer).Switch = "metadata"
    InitializeDiskShadowSetData.Item(myItemIndexPointer).Index = myItemIndexPointer
    InitializeDiskShadowSetData.Item(myItemIndexPointer).SubCommandsCollection = DiskShadow_Set_Metadata.InitializeDiskShadowSetMetadataData()

    ' add subcommand item 
    myItemIndexPointer += 1
    globalNextSyntaxPosition_ = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowSetData.Item(myItemIndexPointer)
    InitializeDiskShadowSetData.Item(myItemIndexPointer).DisplayName = "verbose"
    InitializeDiskShadowSetData.Item(myItemIndexPointer).FullName = "Turn verbose output mode on or off "
    InitializeDiskShadowSetData.Item(myItemIndexPointer).SyntaxPosition = localSyntaxPosition
    InitializeDiskShadowSetData.Item(myItemIndexPointer).Switch = "verbose"
    InitializeDiskShadowSetData.Item(myItemIndexPointer).Index = myItemIndexPointer
    InitializeDiskShadowSetData.Item(myItemIndexPointer).SubCommandsCollection = DiskShadow_Set_Verbose.InitializeDiskShadowSetVerboseData()

    ' add Help Item
    myItemIndexPointer += 1
    ' The final reset leaves the global at this menu's value when the function returns.
    globalNextSyntaxPosition_ = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowSetData.Item(myItemIndexPointer)
    InitializeDiskShadowSetData.Item(myItemIndexPointer).DisplayName = "Help"
    InitializeDiskShadowSetData.Item(myItemIndexPointer).SyntaxPosition = localSyntaxPosition
    InitializeDiskShadowSetData.Item(myItemIndexPointer).Switch = "/?"
    InitializeDiskShadowSetData.Item(myItemIndexPointer).Index = myItemIndexPointer
    InitializeDiskShadowSetData.Item(myItemIndexPointer).ExecuteOnDBLClick = True
    ' 6 here: five subcommands and Help.
    InitializeDiskShadowSetData.Count = myItemIndexPointer + 1

  End Function

End Module
Module DiskShadow_Set_Verbose
  ''' <summary>
  ''' Returns the verbose leaf: one required on/off choice followed by a help item.
  ''' </summary>
  Public Function InitializeDiskShadowSetVerboseData() As MyCommandItemCollection
    Dim itm As MyCommandItem
    InitializeDiskShadowSetVerboseData.ExtractDataOfSelectedItemOnly = False
    InitializeDiskShadowSetVerboseData.IsEndOfBranch = True
    InitializeDiskShadowSetVerboseData.CurrentlySelectedItemIndex = -1

    Dim myItemIndexPointer As Integer = -1
    globalNextSyntaxPosition_ += 1

    ' add subcommand item 
    Dim localSyntaxPosition As Integer = globalNextSyntaxPosition_
    itm = InitializeMyCommandItem()
    myItemIndexPointer += 1
    localSyntaxPosition += 1
    itm.Index = myItemIndexPointer
    itm.DisplayName = "on / off"
    ' TextAndComboBox offers a list but still shows a text part. The list values are those in the
    ' shared onOffCombO_.
    itm.InputControlType = InputControlTypeEnum.TextAndComboBox
    ' This flag is set on the combo-backed items in this document, not on the free-text or
    ' checkbox items.
    itm.ForceTextValueColorToSwitchColor = True
    itm.IsRequired = True
    ' Assigns the shared onOffCombO_ list rather than building entries with SetComboBoxData as the
    ' other combo items do.
    itm.ComboBoxItems = onOffCombO_
    itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    itm.SyntaxPosition = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowSetVerboseData.Item(myItemIndexPointer)
    InitializeDiskShadowSetVerboseData.Item(myItemIndexPointer) = itm

    ' add Help Item
    Dim hlpitm As New MyCommandItem
    myItemIndexPointer += 1
    localSyntaxPosition += 1
    hlpitm.Index = myItemIndexPointer
    hlpitm.DisplayName = "Help"
    hlpitm.Switch = "/?"
    hlpitm.ExecuteOnDBLClick = True
    hlpitm.PermanentBgColor = globalHelpItemBackgroundColoR_
    hlpitm.IsHelpItem = True
    hlpitm.SyntaxPosition = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowSetVerboseData.Item(myItemIndexPointer)
    InitializeDiskShadowSetVerboseData.Item(myItemIndexPointer) = hlpitm

    ' 2 here: the choice and Help.
    InitializeDiskShadowSetVerboseData.Count = myItemIndexPointer + 1

  End Function

End Module

Module DiskShadow_Set_Options
  ''' <summary>
  ''' Returns the options leaf: a shadow-copy type choice, four checkbox switches, then Help.
  ''' Example: if the global is g on entry, it becomes g+1 and the six items get positions g+2
  ''' through g+7.
  ''' </summary>
  Public Function InitializeDiskShadowSetOptionsData() As MyCommandItemCollection
    Dim itm As MyCommandItem
    InitializeDiskShadowSetOptionsData.ExtractDataOfSelectedItemOnly = False
    InitializeDiskShadowSetOptionsData.IsEndOfBranch = True
    InitializeDiskShadowSetOptionsData.CurrentlySelectedItemIndex = -1

    Dim myItemIndexPointer As Integer = -1
    globalNextSyntaxPosition_ += 1

    ' add subcommand item 
    Dim localSyntaxPosition As Integer = globalNextSyntaxPosition_
    itm = InitializeMyCommandItem()
    myItemIndexPointer += 1
    localSyntaxPosition += 1
    itm.Index = myItemIndexPointer
    ' Unlike the context and verbose choices, this item is not marked IsRequired and sets no
    ' Switch.
    itm.DisplayName = "type of shadow copy to create"
    itm.InputControlType = InputControlTypeEnum.TextAndComboBox
    itm.ForceTextValueColorToSwitchColor = True
    ' The call with (True, True) is made once before any values are added to this item. Each
    ' SetComboBoxData below then takes its index from a further (False, False) call, evaluated in
    ' the order the values are listed.
    IncrementComboIndex(True, True)
    ' The display text and the value are the same string for both entries of this list.
    SetComboBoxData(itm.ComboBoxItems, "differential", "differential", IncrementComboIndex(False, False))
    SetComboBoxData(itm.ComboBoxItems, "plex", "plex", IncrementComboIndex(False, False))
    itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    itm.SyntaxPosition = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowSetOptionsData.Item(myItemIndexPointer)
    InitializeDiskShadowSetOptionsData.Item(myItemIndexPointer) = itm

    ' add subcommand item 
    itm = InitializeMyCommandItem()
    myItemIndexPointer += 1
    localSyntaxPosition += 1
    itm.Index = myItemIndexPointer
    itm.DisplayName = "transportable"
    itm.Switch = "transportable"
    ' CheckBox items have a Switch and no typed value, so their presence is the whole input.
    itm.InputControlType = InputControlTypeEnum.CheckBox
    itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    itm.SyntaxPosition = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowSetOptionsData.Item(myItemIndexPointer)
    InitializeDiskShadowSetOptionsData.Item(myItemIndexPointer) = itm

    ' add subcommand item 
    itm = InitializeMyCommandItem()
    myItemIndexPointer += 1
    localSyntaxPosition += 1
    itm.Index = myItemIndexPointer
    itm.DisplayName = "Signal writers to use auto recover during the 'PostSnapshot' event"
    itm.Switch = "rollbackrecover"
    ' ExclusiveList is a list of switch names, each followed by a hyphen. rollbackrecover and
    ' txfrecover each name noautorecover, and noautorecover names both of them, so the exclusions
    ' pair up in both directions.
    itm.ExclusiveList = "noautorecover-"
    itm.InputControlType = InputControlTypeEnum.CheckBox
    itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    itm.SyntaxPosition = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowSetOptionsData.Item(myItemIndexPointer)
    InitializeDiskShadowSetOptionsData.Item(myItemIndexPointer) = itm

    ' add subcommand item 
    itm = InitializeMyCommandItem()
    myItemIndexPointer += 1
    localSyntaxPosition += 1
    itm.Index = myItemIndexPointer
    itm.DisplayName = "make shadow copy transactionally consistent during creation"
    itm.Switch = "txfrecover"
    ' Same exclusion as rollbackrecover. If a switch is renamed, the matching name in every
    ' ExclusiveList must change with it, or the pairing breaks.
    itm.ExclusiveList = "noautorecover-"
    itm.InputControlType = InputControlTypeEnum.CheckBox
    itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    itm.SyntaxPosition = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowSetOptionsData.Item(myItemIndexPointer)
    InitializeDiskShadowSetOptionsData.Item(myItemIndexPointer) = itm

    ' add subcommand item 
    itm = InitializeMyCommandItem()
    myItemIndexPointer += 1
    localSyntaxPosition += 1
    itm.Index = myItemIndexPointer
    itm.DisplayName = "Do Not recover changes to shadow copy to a transactionally consistent state"
    itm.Switch = "noautorecover"
    ' Lists both other recovery switches, each with its trailing hyphen, mirroring the single
    ' entries above.
    itm.ExclusiveList = "txfrecover-rollbackrecover-"
    itm.InputControlType = InputControlTypeEnum.CheckBox
    itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    itm.SyntaxPosition = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowSetOptionsData.Item(myItemIndexPointer)
    InitializeDiskShadowSetOptionsData.Item(myItemIndexPointer) = itm

    ' add Help Item
    Dim hlpitm As New MyCommandItem
    myItemIndexPointer += 1
    localSyntaxPosition += 1
    hlpitm.Index = myItemIndexPointer
    hlpitm.DisplayName = "Help"
    hlpitm.Switch = "/?"
    hlpitm.ExecuteOnDBLClick = True
    hlpitm.PermanentBgColor = globalHelpItemBackgroundColoR_
    hlpitm.IsHelpItem = True
    hlpitm.SyntaxPosition = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowSetOptionsData.Item(myItemIndexPointer)
    InitializeDiskShadowSetOptionsData.Item(myItemIndexPointer) = hlpitm

    ' 6 here: the choice, four checkboxes and Help.
    InitializeDiskShadowSetOptionsData.Count = myItemIndexPointer + 1

  End Function

End Module
Module DiskShadow_Set_Metadata
  ''' <summary>
  ''' Returns the metadata leaf for "set": one required .cab file path followed by a help item.
  ''' </summary>
  Public Function InitializeDiskShadowSetMetadataData() As MyCommandItemCollection
    Dim itm As MyCommandItem
    InitializeDiskShadowSetMetadataData.ExtractDataOfSelectedItemOnly = False
    InitializeDiskShadowSetMetadataData.IsEndOfBranch = True
    InitializeDiskShadowSetMetadataData.CurrentlySelectedItemIndex = -1

    Dim myItemIndexPointer As Integer = -1
    globalNextSyntaxPosition_ += 1

    ' add subcommand item 
    Dim localSyntaxPosition As Integer = globalNextSyntaxPosition_
    itm = InitializeMyCommandItem()
    myItemIndexPointer += 1
    localSyntaxPosition += 1
    itm.Index = myItemIndexPointer
    itm.DisplayName = "Meta Data.cab"
    itm.InputControlType = InputControlTypeEnum.TextBox
    ' FileSave suits a metadata file that the command will write. The load-metadata builder uses
    ' FileOpen for the same kind of path.
    itm.BrowseDialogType = BrowseDialogTypeStruct.FileSave
    itm.IsRequired = True
    itm.AutoQuote = True
    ' The filter uses the description|pattern pair format of the .NET file dialogs, limiting the
    ' browse list to .cab files.
    itm.FileFilterString = "CAB files(*.cab)|*.cab"
    itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    itm.SyntaxPosition = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowSetMetadataData.Item(myItemIndexPointer)
    InitializeDiskShadowSetMetadataData.Item(myItemIndexPointer) = itm

    ' add Help Item
    Dim hlpitm As New MyCommandItem
    myItemIndexPointer += 1
    localSyntaxPosition += 1
    hlpitm.Index = myItemIndexPointer
    hlpitm.DisplayName = "Help"
    hlpitm.Switch = "/?"
    hlpitm.ExecuteOnDBLClick = True
    hlpitm.PermanentBgColor = globalHelpItemBackgroundColoR_
    hlpitm.IsHelpItem = True
    hlpitm.SyntaxPosition = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowSetMetadataData.Item(myItemIndexPointer)
    InitializeDiskShadowSetMetadataData.Item(myItemIndexPointer) = hlpitm

    ' 2 here: the path and Help.
    InitializeDiskShadowSetMetadataData.Count = myItemIndexPointer + 1

  End Function

End Module
Module DiskShadow_Set_Context
  ''' <summary>
  ''' Returns the context leaf: a required context choice, a "nowriters" checkbox, then Help.
  ''' </summary>
  Public Function InitializeDiskShadowSetContextData() As MyCommandItemCollection
    Dim itm As MyCommandItem
    InitializeDiskShadowSetContextData.ExtractDataOfSelectedItemOnly = False
    InitializeDiskShadowSetContextData.IsEndOfBranch = True
    InitializeDiskShadowSetContextData.CurrentlySelectedItemIndex = -1

    Dim myItemIndexPointer As Integer = -1
    globalNextSyntaxPosition_ += 1

    ' add subcommand item 
    Dim localSyntaxPosition As Integer = globalNextSyntaxPosition_
    itm = InitializeMyCommandItem()
    myItemIndexPointer += 1
    localSyntaxPosition += 1
    itm.Index = myItemIndexPointer
    itm.DisplayName = "parameter"
    itm.InputControlType = InputControlTypeEnum.TextAndComboBox
    itm.IsRequired = True
    itm.ForceTextValueColorToSwitchColor = True
    ' The same sequence as in the options leaf: one (True, True) call, then one (False, False)
    ' call per listed value.
    IncrementComboIndex(True, True)
    ' For this entry, the second string has a space and the third does not. It is the only entry
    ' in the document where the two differ.
    SetComboBoxData(itm.ComboBoxItems, "client accessible", "clientaccessible", IncrementComboIndex(False, False))
    SetComboBoxData(itm.ComboBoxItems, "persistent", "persistent", IncrementComboIndex(False, False))
    SetComboBoxData(itm.ComboBoxItems, "volatile", "volatile", IncrementComboIndex(False, False))
    itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    itm.SyntaxPosition = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowSetContextData.Item(myItemIndexPointer)
    InitializeDiskShadowSetContextData.Item(myItemIndexPointer) = itm

    ' add subcommand item 
    itm = InitializeMyCommandItem()
    myItemIndexPointer += 1
    localSyntaxPosition += 1
    itm.Index = myItemIndexPointer
    itm.DisplayName = "exclude all writers "
    itm.Switch = "nowriters"
    ' The policy string holds comma-separated entries. Each begins with one of the context values,
    ' "persistent" or "volatile", defined in the choice above, so renaming those values means
    ' editing this string too.
    itm.DependencyPolicies = "persistent^13~24,volatile^13~24"
    itm.InputControlType = InputControlTypeEnum.CheckBox
    itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    itm.SyntaxPosition = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowSetContextData.Item(myItemIndexPointer)
    InitializeDiskShadowSetContextData.Item(myItemIndexPointer) = itm

    ' add Help Item
    Dim hlpitm As New MyCommandItem
    myItemIndexPointer += 1
    localSyntaxPosition += 1
    hlpitm.Index = myItemIndexPointer
    hlpitm.DisplayName = "Help"
    hlpitm.Switch = "/?"
    hlpitm.ExecuteOnDBLClick = True
    hlpitm.PermanentBgColor = globalHelpItemBackgroundColoR_
    hlpitm.IsHelpItem = True
    hlpitm.SyntaxPosition = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowSetContextData.Item(myItemIndexPointer)
    InitializeDiskShadowSetContextData.Item(myItemIndexPointer) = hlpitm

    ' 3 here: the choice, the checkbox and Help.
    InitializeDiskShadowSetContextData.Count = myItemIndexPointer + 1

  End Function

End Module
Module DiskShadow_List
  ''' <summary>
  ''' Returns the "list" branch: writers, shadows and providers entries, then Help. Only writers and
  ''' shadows get nested collections.
  ''' </summary>
  Public Function InitializeDiskShadowListData() As MyCommandItemCollection

    InitializeDiskShadowListData.ExtractDataOfSelectedItemOnly = True
    InitializeDiskShadowListData.CurrentlySelectedItemIndex = -1

    Dim myItemIndexPointer As Integer = -1
    globalNextSyntaxPosition_ += 1

    ' add subcommand item 
    Dim localSyntaxPosition As Integer = globalNextSyntaxPosition_
    myItemIndexPointer += 1
    globalNextSyntaxPosition_ = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowListData.Item(myItemIndexPointer)
    InitializeDiskShadowListData.Item(myItemIndexPointer).DisplayName = "writers"
    InitializeDiskShadowListData.Item(myItemIndexPointer).FullName = " List writers that are on the system "
    InitializeDiskShadowListData.Item(myItemIndexPointer).SyntaxPosition = localSyntaxPosition
    InitializeDiskShadowListData.Item(myItemIndexPointer).Switch = "writers"
    InitializeDiskShadowListData.Item(myItemIndexPointer).Index = myItemIndexPointer
    ' "writers" both runs on double click and has a nested collection, so it works alone or with
    ' the extra input.
    InitializeDiskShadowListData.Item(myItemIndexPointer).ExecuteOnDBLClick = True
    ' Built after the reset just above, so the nested builder starts from this menu's value, like
    ' every sibling.
    InitializeDiskShadowListData.Item(myItemIndexPointer).SubCommandsCollection = DiskShadow_List_Writers.InitializeDiskShadowListWritersData()

    ' add subcommand item 
    myItemIndexPointer += 1
    globalNextSyntaxPosition_ = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowListData.Item(myItemIndexPointer)
    InitializeDiskShadowListData.Item(myItemIndexPointer).DisplayName = "shadows"
    InitializeDiskShadowListData.Item(myItemIndexPointer).FullName = "List persistent and existing non-persistent shadow copies"
    InitializeDiskShadowListData.Item(myItemIndexPointer).SyntaxPosition = localSyntaxPosition
    InitializeDiskShadowListData.Item(myItemIndexPointer).Switch = "shadows"
    InitializeDiskShadowListData.Item(myItemIndexPointer).Index = myItemIndexPointer
    ' The shadows entry does not set ExecuteOnDBLClick, unlike writers and providers. It is
    ' reached only through its nested collection.
    InitializeDiskShadowListData.Item(myItemIndexPointer).SubCommandsCollection = DiskShadow_List_shadows.InitializeDiskShadowListShadowsData()

    ' add subcommand item 
    myItemIndexPointer += 1
    globalNextSyntaxPosition_ = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowListData.Item(myItemIndexPointer)
    InitializeDiskShadowListData.Item(myItemIndexPointer).DisplayName = "providers"
    InitializeDiskShadowListData.Item(myItemIndexPointer).FullName = "List currently registered shadow copy providers"
    InitializeDiskShadowListData.Item(myItemIndexPointer).SyntaxPosition = localSyntaxPosition
    InitializeDiskShadowListData.Item(myItemIndexPointer).Switch = "providers"
    InitializeDiskShadowListData.Item(myItemIndexPointer).Index = myItemIndexPointer
    ' "providers" has a Switch but no nested collection. Double click is its only action.
    InitializeDiskShadowListData.Item(myItemIndexPointer).ExecuteOnDBLClick = True

    ' add Help Item
    myItemIndexPointer += 1
    ' This is the last reset, so the caller gets the global back at this menu's value.
    globalNextSyntaxPosition_ = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowListData.Item(myItemIndexPointer)
    InitializeDiskShadowListData.Item(myItemIndexPointer).DisplayName = "Help"
    InitializeDiskShadowListData.Item(myItemIndexPointer).SyntaxPosition = localSyntaxPosition
    InitializeDiskShadowListData.Item(myItemIndexPointer).Switch = "/?"
    InitializeDiskShadowListData.Item(myItemIndexPointer).Index = myItemIndexPointer
    InitializeDiskShadowListData.Item(myItemIndexPointer).ExecuteOnDBLClick = True
    ' 4 here: three subcommands and Help.
    InitializeDiskShadowListData.Count = myItemIndexPointer + 1

  End Function

End Module
Module DiskShadow_LoadMetadata
  ''' <summary>
  ''' Returns the load-metadata leaf: one required .cab path chosen through an open dialog, then
  ''' Help.
  ''' </summary>
  Public Function InitializeDiskShadowLoadMetadataData() As MyCommandItemCollection
    Dim itm As MyCommandItem
    InitializeDiskShadowLoadMetadataData.ExtractDataOfSelectedItemOnly = False
    InitializeDiskShadowLoadMetadataData.IsEndOfBranch = True
    InitializeDiskShadowLoadMetadataData.CurrentlySelectedItemIndex = -1

    Dim myItemIndexPointer As Integer = -1
    globalNextSyntaxPosition_ += 1

    ' add subcommand item 
    Dim localSyntaxPosition As Integer = globalNextSyntaxPosition_
    itm = InitializeMyCommandItem()
    myItemIndexPointer += 1
    localSyntaxPosition += 1
    itm.Index = myItemIndexPointer
    itm.DisplayName = "Meta Data.cab"
    itm.InputControlType = InputControlTypeEnum.TextBox
    ' FileOpen here, where the set-metadata builder uses FileSave, because this path names an
    ' existing file to read.
    itm.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
    itm.IsRequired = True
    itm.AutoQuote = True
    itm.FileFilterString = "CAB files(*.cab)|*.cab"
    itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    itm.SyntaxPosition = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowLoadMetadataData.Item(myItemIndexPointer)
    InitializeDiskShadowLoadMetadataData.Item(myItemIndexPointer) = itm

    ' add Help Item
    Dim hlpitm As New MyCommandItem
    myItemIndexPointer += 1
    localSyntaxPosition += 1
    hlpitm.Index = myItemIndexPointer
    hlpitm.DisplayName = "Help"
    hlpitm.Switch = "/?"
    hlpitm.ExecuteOnDBLClick = True
    hlpitm.PermanentBgColor = globalHelpItemBackgroundColoR_
    hlpitm.IsHelpItem = True
    hlpitm.SyntaxPosition = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowLoadMetadataData.Item(myItemIndexPointer)
    InitializeDiskShadowLoadMetadataData.Item(myItemIndexPointer) = hlpitm

    ' 2 here: the path and Help.
    InitializeDiskShadowLoadMetadataData.Count = myItemIndexPointer + 1

  End Function

End Module
Module DiskShadow_Revert
  ''' <summary>
  ''' Returns the revert leaf: one required shadow copy ID typed as text, then Help.
  ''' </summary>
  Public Function InitializeDiskShadowRevertData() As MyCommandItemCollection
    Dim itm As MyCommandItem
    InitializeDiskShadowRevertData.ExtractDataOfSelectedItemOnly = False
    InitializeDiskShadowRevertData.IsEndOfBranch = True
    InitializeDiskShadowRevertData.CurrentlySelectedItemIndex = -1

    Dim myItemIndexPointer As Integer = -1
    globalNextSyntaxPosition_ += 1

    ' add subcommand item 
    Dim localSyntaxPosition As Integer = globalNextSyntaxPosition_
    itm = InitializeMyCommandItem()
    myItemIndexPointer += 1
    localSyntaxPosition += 1
    itm.Index = myItemIndexPointer
    ' The ID is free text with AutoQuote set. No list or dialog helps fill it in.
    itm.DisplayName = "Shadow Copy ID" ' GuiD Enclosed in {}
    itm.InputControlType = InputControlTypeEnum.TextBox
    itm.IsRequired = True
    itm.AutoQuote = True
    itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    itm.SyntaxPosition = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowRevertData.Item(myItemIndexPointer)
    InitializeDiskShadowRevertData.Item(myItemIndexPointer) = itm

    ' add Help Item
    Dim hlpitm As New MyCommandItem
    myItemIndexPointer += 1
    localSyntaxPosition += 1
    hlpitm.Index = myItemIndexPointer
    hlpitm.DisplayName = "Help"
    hlpitm.Switch = "/?"
    hlpitm.ExecuteOnDBLClick = True
    hlpitm.PermanentBgColor = globalHelpItemBackgroundColoR_
    hlpitm.IsHelpItem = True
    hlpitm.SyntaxPosition = localSyntaxPosition
    ReDim Preserve InitializeDiskShadowRevertData.Item(myItemIndexPointer)
    InitializeDiskShadowRevertData.Item(myItemIndexPointer) = hlpitm

    ' 2 here: the ID field and Help.
    InitializeDiskShadowRevertData.Count = myItemIndexPointer + 1

  End Function

End Module
