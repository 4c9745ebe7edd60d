''' <summary>
''' Assembles an ordered collection of twenty-two input items and returns it: three credential
''' fields, then nineteen name= settings. Each item is rebuilt from InitializeMyCommandItem and
''' filled in. It then takes the next syntax position from a local copy of the shared
''' globalNextSyntaxPosition_ counter and is stored by growing the Item array one slot. Combo
''' settings get entries either from IncrementComboIndex and SetComboBoxData or from the shared
''' yesNoCombO_ list. Dependency policies tie the password to -u, the audit file to two
''' auditlocation values and the re-authentication interval to renewauth=, so those strings must
''' change together.
''' </summary>
Module NFSAdminServer_Configuration

    ''' <summary>
    ''' Builds the leaf for server settings. No item here sets IsRequired, so any subset of the
    ''' settings may be given.
    ''' </summary>
    Function InitializeNFSAdminServerConfigurationData() As MyCommandItemCollection

        ' The With block works directly on the function's return value, so everything set inside
        ' it, including the Item array and Count, is what the caller receives.
        With InitializeNFSAdminServerConfigurationData
            ' IsEndOfBranch is True because none of these items carries a SubCommandsCollection,
            ' unlike the items of InitializeNFSAdminClientData. ExtractDataOfSelectedItemOnly is
            ' False, the opposite of that alternative-branch collection, since these items are not
            ' alternatives. The -1 leaves no item selected at the start.
            .ExtractDataOfSelectedItemOnly = False : .IsEndOfBranch = True : .CurrentlySelectedItemIndex = -1

            Dim myCommandItem As New MyCommandItem
            ' itemIdx starts at -1 so the first increment gives index 0. After each item it holds
            ' the last used index, which is why Count is itemIdx + 1.
            Dim itemIdx As Integer = -1
            ' Only the shared counter's first step is taken here; the items count on the local
            ' copy from base+1 onward.
            globalNextSyntaxPosition_ += 1
            ' For base P the credential items get P+1, P+2 and P+3, because the local copy is
            ' incremented before each item is stored.
            Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_

            ' Every item starts from InitializeMyCommandItem(). Reusing the previous value would
            ' carry its Switch and policies over into the next item.
            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            ' Computer Name sets no Switch, unlike user and password. Its SharedValuesGroupIndex
            ' of 54 matches the Computer Name item in the client and add-members builders.
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "Computer Name" : myCommandItem.SharedValuesGroupIndex = 54
            myCommandItem.InputControlType = InputControlTypeEnum.TextBox
            ' The three credential items use the group 3 background color and every setting below
            ' uses group 1, which sets the two blocks apart.
            myCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : myCommandItem.SyntaxPosition = currentSyntaxPosition
            ' After ReDim Preserve the array's upper bound equals itemIdx, so each item lands in
            ' the slot that matches its Index and earlier items are kept.
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            ' The password's dependency policy names this item by its "-u" switch, so renaming the
            ' switch here means editing that policy string too.
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "user name" : myCommandItem.Switch = "-u"
            myCommandItem.SharedValuesGroupIndex = 52 : myCommandItem.InputControlType = InputControlTypeEnum.TextBox
            myCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "password" : myCommandItem.Switch = "-p"
            ' Like the other three policies in this file, the entry is a switch followed by the
            ' suffix ^14~24. Here the switch is the user name's "-u".
            myCommandItem.DependencyPolicies = "-u^14~24" : myCommandItem.IsPassword = True
            myCommandItem.SharedValuesGroupIndex = 53 : myCommandItem.InputControlType = InputControlTypeEnum.TextBox
            myCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem
            ' The gap after the credentials puts the first setting at P+5 for base P. The nineteen
            ' settings take P+5 through P+23.
            currentSyntaxPosition += 1

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            ' Every settings switch from here on ends in "=" and sets
            ' ConcatenateTextValueToPrevText. A new setting should do both, so that its value
            ' joins its switch, as with mapsvr= followed by a server name.
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "User Name Mapping server" : myCommandItem.Switch = "mapsvr=" : myCommandItem.InputControlType = InputControlTypeEnum.TextBox
            ' mapsvr= is the only text-box setting that leaves AutoQuote unset. Every later
            ' text-box setting sets it to True.
            myCommandItem.ConcatenateTextValueToPrevText = True
            myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            ' The values eventlog, file, both and none are the text the audit file policy below
            ' matches on.
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "audit location" : myCommandItem.Switch = "auditlocation=" : myCommandItem.InputControlType = InputControlTypeEnum.ComboBox
            ' IncrementComboIndex(True, True) comes before the first entry of each combo that is
            ' built here, and each SetComboBoxData takes its index from IncrementComboIndex(False,
            ' False). Entries are numbered in the order they are added.
            IncrementComboIndex(True, True)
            SetComboBoxData(myCommandItem.ComboBoxItems, "record audited events only in Event Viewer application log", "eventlog", IncrementComboIndex(False, False))
            SetComboBoxData(myCommandItem.ComboBoxItems, "record audited events only in specified audit file", "file", IncrementComboIndex(False, False))
            SetComboBoxData(myCommandItem.ComboBoxItems, "record audited events in the Event Viewer application log and in specified audit file", "both", IncrementComboIndex(False, False))
            SetComboBoxData(myCommandItem.ComboBoxItems, " events will not be audited ", "none", IncrementComboIndex(False, False))

            myCommandItem.ConcatenateTextValueToPrevText = True : myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            ' Each policy entry is a switch joined to one of its combo values, so "auditlocation="
            ' plus "file" gives "auditlocation=file". The comma separates the two audit locations
            ' that write a file. Renaming the switch, or the values file and both, breaks this
            ' link.
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "audit file" : myCommandItem.Switch = "fname=" : myCommandItem.DependencyPolicies = "auditlocation=file^14~24,auditlocation=both^14~24" : myCommandItem.InputControlType = InputControlTypeEnum.TextBox
            ' FileSave fits the audit file, which the auditlocation entries describe as where
            ' audited events are recorded. The translation file further down, which supplies
            ' mapping information, uses FileOpen instead.
            myCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
            ' AutoQuote is set on this path and on the translation file path below. The combo
            ' settings, whose values come from fixed lists, never set it.
            myCommandItem.AutoQuote = True : myCommandItem.ConcatenateTextValueToPrevText = True : myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            ' Numeric settings such as this size, lockperiod, renewauthinterval and dircache are
            ' text boxes with no list of values, and their units appear only in DisplayName.
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "maximum size of audit file(megabytes) " : myCommandItem.Switch = "fsize=" : myCommandItem.InputControlType = InputControlTypeEnum.TextBox
            myCommandItem.AutoQuote = True : myCommandItem.ConcatenateTextValueToPrevText = True : myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            ' The audit= value is typed freely into a text box rather than picked from a list as
            ' the auditlocation= value is.
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "events to be logged" : myCommandItem.Switch = "audit=" : myCommandItem.InputControlType = InputControlTypeEnum.TextBox
            myCommandItem.AutoQuote = True : myCommandItem.ConcatenateTextValueToPrevText = True : myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "reclaim locks after duration (seconds)" : myCommandItem.Switch = "lockperiod=" : myCommandItem.InputControlType = InputControlTypeEnum.TextBox
            myCommandItem.AutoQuote = True : myCommandItem.ConcatenateTextValueToPrevText = True : myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            ' The four protocol combos build the same tcp, udp and tcp+udp list, each started with
            ' its own IncrementComboIndex(True, True). A change to one list has to be repeated in
            ' the other three.
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "Port map supported transport protocols " : myCommandItem.Switch = "Portmapprotocol=" : myCommandItem.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(myCommandItem.ComboBoxItems, "TCP", "tcp", IncrementComboIndex(False, False))
            SetComboBoxData(myCommandItem.ComboBoxItems, "UDP", "udp", IncrementComboIndex(False, False))
            SetComboBoxData(myCommandItem.ComboBoxItems, "TCP+UDP", "tcp+udp", IncrementComboIndex(False, False))
            myCommandItem.ConcatenateTextValueToPrevText = True : myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "mount supported transport protocols " : myCommandItem.Switch = "mountprotocol=" : myCommandItem.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(myCommandItem.ComboBoxItems, "TCP", "tcp", IncrementComboIndex(False, False))
            SetComboBoxData(myCommandItem.ComboBoxItems, "UDP", "udp", IncrementComboIndex(False, False))
            SetComboBoxData(myCommandItem.ComboBoxItems, "TCP+UDP", "tcp+udp", IncrementComboIndex(False, False))

            myCommandItem.ConcatenateTextValueToPrevText = True : myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "network file system supported transport protocols " : myCommandItem.Switch = "nfsprotocol=" : myCommandItem.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(myCommandItem.ComboBoxItems, "TCP", "tcp", IncrementComboIndex(False, False))
            SetComboBoxData(myCommandItem.ComboBoxItems, "UDP", "udp", IncrementComboIndex(False, False))
            SetComboBoxData(myCommandItem.ComboBoxItems, "TCP+UDP", "tcp+udp", IncrementComboIndex(False, False))

            myCommandItem.ConcatenateTextValueToPrevText = True
            myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "Network Lock Manager supported transport protocols " : myCommandItem.Switch = "nlmprotocol=" : myCommandItem.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(myCommandItem.ComboBoxItems, "TCP", "tcp", IncrementComboIndex(False, False))
            SetComboBoxData(myCommandItem.ComboBoxItems, "UDP", "udp", IncrementComboIndex(False, False))
            SetComboBoxData(myCommandItem.ComboBoxItems, "TCP+UDP", "tcp+udp", IncrementComboIndex(False, False))

            myCommandItem.ConcatenateTextValueToPrevText = True : myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "Network Status Manager  supported transport protocols " : myCommandItem.Switch = "nsmprotocol=" : myCommandItem.InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(myCommandItem.ComboBoxItems, "TCP", "tcp", IncrementComboIndex(False, False))
            SetComboBoxData(myCommandItem.ComboBoxItems, "UDP", "udp", IncrementComboIndex(False, False))
            SetComboBoxData(myCommandItem.ComboBoxItems, "TCP+UDP", "tcp+udp", IncrementComboIndex(False, False))

            myCommandItem.ConcatenateTextValueToPrevText = True : myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            ' enablev3=, renewauth=, dotfileshidden= and casesensitivelookups= are the four
            ' settings that take yesNoCombO_. None of them calls IncrementComboIndex.
            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "support NFS version 3 protocols" : myCommandItem.Switch = "enablev3=" : myCommandItem.InputControlType = InputControlTypeEnum.ComboBox
            ' Yes/no items take yesNoCombO_ as their list instead of building their own entries.
            myCommandItem.ComboBoxItems = yesNoCombO_
            myCommandItem.ConcatenateTextValueToPrevText = True : myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            ' renewauth= is the switch the re-authentication interval's policy refers to, so
            ' renaming it here has to be matched in that policy.
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "re authenticate client connections after a period" : myCommandItem.Switch = "renewauth=" : myCommandItem.InputControlType = InputControlTypeEnum.ComboBox
            myCommandItem.ComboBoxItems = yesNoCombO_
            myCommandItem.ConcatenateTextValueToPrevText = True : myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "re authentication interval (seconds)" : myCommandItem.Switch = "renewauthinterval=" : myCommandItem.InputControlType = InputControlTypeEnum.TextBox
            ' This policy holds only the switch "renewauth=" and no value, unlike the audit file
            ' policy, which names specific values.
            myCommandItem.DependencyPolicies = "renewauth=^14~24"
            myCommandItem.AutoQuote = True : myCommandItem.ConcatenateTextValueToPrevText = True : myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "directory cache size  (kilobytes)" : myCommandItem.Switch = "dircache=" : myCommandItem.InputControlType = InputControlTypeEnum.TextBox
            myCommandItem.AutoQuote = True : myCommandItem.ConcatenateTextValueToPrevText = True : myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "Windows to UNIX  file systems mapping information file " : myCommandItem.Switch = "translationfile=" : myCommandItem.InputControlType = InputControlTypeEnum.TextBox
            myCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            myCommandItem.AutoQuote = True : myCommandItem.ConcatenateTextValueToPrevText = True : myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "mark files beginning with a period as hidden" : myCommandItem.Switch = "dotfileshidden=" : myCommandItem.InputControlType = InputControlTypeEnum.ComboBox
            myCommandItem.ComboBoxItems = yesNoCombO_
            myCommandItem.ConcatenateTextValueToPrevText = True : myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "case sensitive directory lookups" : myCommandItem.Switch = "casesensitivelookups=" : myCommandItem.InputControlType = InputControlTypeEnum.ComboBox
            myCommandItem.ComboBoxItems = yesNoCombO_
            myCommandItem.ConcatenateTextValueToPrevText = True : myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "returned case of names of NTFS file system files" : myCommandItem.Switch = "ntfscase=" : myCommandItem.InputControlType = InputControlTypeEnum.ComboBox
            ' ntfscase has three choices, so it builds its own list with IncrementComboIndex
            ' instead of taking yesNoCombO_. Each display text here is the same word as its value.
            IncrementComboIndex(True, True)
            SetComboBoxData(myCommandItem.ComboBoxItems, "lower", "lower", IncrementComboIndex(False, False))
            SetComboBoxData(myCommandItem.ComboBoxItems, "upper", "upper", IncrementComboIndex(False, False))
            SetComboBoxData(myCommandItem.ComboBoxItems, "preserve", "preserve", IncrementComboIndex(False, False))

            ' As the last item, ntfscase holds index 21 and position P+23. An item added after it
            ' would get index 22 and position P+24, and Count would become 23.
            myCommandItem.ConcatenateTextValueToPrevText = True : myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            ' There are twenty-two items (indexes 0 to 21), so Count is 22.
            .Count = itemIdx + 1

        End With

    End Function

End Module
