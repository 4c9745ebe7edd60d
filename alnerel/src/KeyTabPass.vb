Module KeyTabPass
    ''' <summary>
    ''' Builds the option list for the keytab tool. No entry here sets DependencyPolicies or
    ''' IsRequired, so every option stands on its own. Twelve options plus Help give a Count of 13.
    ''' </summary>
    Public Function InitializeKeyTabPassData() As MyCommandItemCollection
        ' Members are set right after = Nothing, which needs these types to be value types. With a
        ' class the next line would throw.
        Dim newItem As MyCommandItem = Nothing, dataItemX As MyCommandItemCollection = Nothing
        dataItemX.ExtractDataOfSelectedItemOnly = False
        dataItemX.IsEndOfBranch = True  'setting is only done in the subroutine for each executable
        dataItemX.CurrentlySelectedItemIndex = -1   ' initialize
        ' Both counters start at -1 because each entry adds 1 first, so the first entry, /out,
        ' gets index 0.
        Dim itemIndex As Integer = -1, syntaxPosition As Integer = -1
        ' The shared position counter moves by one per call, not per entry. If it is 5 before the
        ' call, the first entry gets position 7.
        globalNextSyntaxPosition_ += 1
        syntaxPosition = globalNextSyntaxPosition_
        '----------
        newItem = InitializeMyCommandItem()
        ' Index and position always rise together, so their difference stays the same across the
        ' list.
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "output File Name"
        newItem.Switch = "/out"    '! we don't want to send the display name to the cmd line, we want the value : 'newItem.ValueToAppend = mValue'

        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave ' needed to show save file dialog, instead of file.. and extensions data
        newItem.AutoQuote = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ' itemIndex must already point at the new slot, because ReDim Preserve sets the upper
        ' bound to it and keeps earlier entries.
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back
        '----------
        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "Principal name (user@REALM)"
        newItem.Switch = "/princ"    '! we don't want to send the display name to the cmd line, we want the value : 'newItem.ValueToAppend = mValue'

        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.AutoQuote = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back
        '------------
        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "password to use"
        newItem.Switch = "/pass"    '! we don't want to send the display name to the cmd line, we want the value : 'newItem.ValueToAppend = mValue'
        newItem.InputControlType = InputControlTypeEnum.TextBox
        ' Marks the value as a password. It is still AutoQuoted like the other text entries.
        newItem.IsPassword = True
        newItem.AutoQuote = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back
        '--------------
        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "map principal to user account"
        newItem.Switch = "/mapuser"    '! we don't want to send the display name to the cmd line, we want the value : 'newItem.ValueToAppend = mValue'
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.AutoQuote = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back

        '-----------
        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "mapping attribute setting"
        ' /mapop, /crypto and /ptype keep their own Switch, and the combo gives only the value
        ' after it. That is why these combos do not force switch colour.
        newItem.Switch = "/mapop"    '! we don't want to send the display name to the cmd line, we want the value : 'newItem.ValueToAppend = mValue'
        newItem.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(newItem.ComboBoxItems, "add value (default)", "add", IncrementComboIndex())
        SetComboBoxData(newItem.ComboBoxItems, "set value", "set", IncrementComboIndex())

        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back

        '------
        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "Data Encryption Standard (DES)-only encryption"
        ' The values +desonly and -desonly carry their own sign and are the switch themselves, so
        ' this entry has no Switch.
        newItem.ForceTextValueColorToSwitchColor = True
        newItem.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(newItem.ComboBoxItems, "Set account for DES-only encryption", "+desonly", IncrementComboIndex())
        SetComboBoxData(newItem.ComboBoxItems, "Release restriction on an account for DES-only encryption", "-desonly", IncrementComboIndex())

        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back


        '------------
        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "Keytab file to read/digest"
        newItem.Switch = "/in"    '! we don't want to send the display name to the cmd line, we want the value : 'newItem.ValueToAppend = mValue'

        newItem.InputControlType = InputControlTypeEnum.TextBox
        ' Open dialog, since this file is read. /out above uses the save dialog.
        newItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen ' needed to show open file dialog, instead of file.. and extensions data
        newItem.AutoQuote = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back
        '------
        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "Crypto system to use"
        newItem.Switch = "/crypto"    '! we don't want to send the display name to the cmd line, we want the value : 'newItem.ValueToAppend = mValue'
        newItem.InputControlType = InputControlTypeEnum.ComboBox
        ' The "default" wording is label text only. Nothing in this list preselects a choice.
        IncrementComboIndex(True, True)
        SetComboBoxData(newItem.ComboBoxItems, "DES-CBC-CRC : for compatibility", "des-cbc-crc", IncrementComboIndex())
        SetComboBoxData(newItem.ComboBoxItems, "DES-CBC-MD5 : default", "des-cbc-md5", IncrementComboIndex())

        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back
        '--------
        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "principal type"
        newItem.Switch = "/ptype"    '! we don't want to send the display name to the cmd line, we want the value : 'newItem.ValueToAppend = mValue'
        newItem.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(newItem.ComboBoxItems, "KRB5_NT_PRINCIPAL : The general ptype - recommended", "krb5_nt_principal", IncrementComboIndex())
        SetComboBoxData(newItem.ComboBoxItems, "KRB5_NT_SRV_INST : user service instance", "krb5_nt_srv_inst", IncrementComboIndex())
        SetComboBoxData(newItem.ComboBoxItems, "KRB5_NT_SRV_HST : host service instance", "krb5_nt_srv_hst", IncrementComboIndex())

        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back
        '---------
        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "Key Version Number"
        newItem.Switch = "/kvno"    '! we don't want to send the display name to the cmd line, we want the value : 'newItem.ValueToAppend = mValue'

        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.AutoQuote = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back
        '-------------
        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "automatic prompt answer"
        ' Same pattern as the DES combo: +answer and -answer act as the switch, so no Switch is
        ' set.
        newItem.ForceTextValueColorToSwitchColor = True
        newItem.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(newItem.ComboBoxItems, "Answer YES to prompts", "+answer", IncrementComboIndex())
        SetComboBoxData(newItem.ComboBoxItems, "Answer NO to prompts", "-answer", IncrementComboIndex())

        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back
        '-------
        newItem = InitializeMyCommandItem()
        itemIndex += 1 : syntaxPosition += 1
        newItem.Index = itemIndex
        newItem.DisplayName = "target domain controller"
        newItem.Switch = "/target"    '! we don't want to send the display name to the cmd line, we want the value : 'newItem.ValueToAppend = mValue'

        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.AutoQuote = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = newItem ' set back

        ' Help starts from Nothing, not InitializeMyCommandItem, so members not set below keep
        ' their type default. It must stay last.
        Dim helpItem As MyCommandItem = Nothing
        itemIndex += 1 : syntaxPosition += 1
        helpItem.Index = itemIndex
        helpItem.DisplayName = "Help"
        helpItem.Switch = "/?"
        helpItem.ExecuteOnDBLClick = True
        helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True
        helpItem.SyntaxPosition = syntaxPosition
        ReDim Preserve dataItemX.Item(itemIndex)
        dataItemX.Item(itemIndex) = helpItem ' set back
        ' Help is at index 12, so Count is 13.
        dataItemX.Count = itemIndex + 1    ' !! item count gets the index of the last valid+1
        Return dataItemX
    End Function

End Module
