' Builds the option lists for three event-log commands: archiving a log, clearing a log and
' exporting a log, with one module and one function for each. Every function fills a
' MyCommandItemCollection the same way. It resets the return value and advances the shared
' globalNextSyntaxPosition_ once. It then appends items one at a time, each taken from
' InitializeMyCommandItem, given an index and a syntax position, and stored in an Item array that
' grows by one slot. The remote computer, user name, password, authentication and Unicode items
' repeat in all three lists with the same switches and group numbers, and each list ends with a
' help item and a Count.
Imports alnerel.Declarations

''' <summary>
''' Holds only the builder for the archive command's option list.
''' </summary>
Module WEvtUtil_ArchiveLog
#Region "WEvtUtilArchiveLog Sub"

    ''' <summary>
    ''' Returns eight items in display order: the required log file, an optional locale, the remote
    ''' and credential options, the authentication and Unicode choices, and help. The only state
    ''' written outside the returned value is the single increment of globalNextSyntaxPosition_,
    ''' plus whatever the IncrementComboIndex calls change.
    ''' </summary>
    Public Function InitializeWEvtUtilArchiveLogData() As MyCommandItemCollection
        ' Assigning Nothing sets the return value back to its defaults, so Item holds no array yet
        ' and Count is written only at the very end; the fields below are then set directly on
        ' that value.
        InitializeWEvtUtilArchiveLogData = Nothing
        InitializeWEvtUtilArchiveLogData.ExtractDataOfSelectedItemOnly = False
        InitializeWEvtUtilArchiveLogData.IsEndOfBranch = True
        ' -1 lies outside the indexes 0 to Count - 1 given to the items below, so this index
        ' refers to none of them.
        InitializeWEvtUtilArchiveLogData.CurrentlySelectedItemIndex = -1
        Dim objCommandItem As New MyCommandItem

        ' iCtr starts one below zero because every block increments it before use: the first item
        ' gets index 0, and after the help item iCtr holds the last index, which is why Count is
        ' set to iCtr + 1.
        Dim iCtr As Integer = -1

        ' The shared counter moves once per call, while the local copy moves once per item before
        ' use. Example: if globalNextSyntaxPosition_ is 100 on entry, it becomes 101, the log file
        ' item gets 102 and the eighth item, help, gets 109.
        globalNextSyntaxPosition_ += 1
        Dim iSyntaxPosition As Integer = globalNextSyntaxPosition_

        ' Every block keeps the same order: take a fresh item, increment iCtr and iSyntaxPosition,
        ' copy them into Index and SyntaxPosition, then grow the array and store the item.
        ' Incrementing before assigning keeps Index equal to the array slot the item lands in.
        objCommandItem = InitializeMyCommandItem()
        iCtr += 1
        iSyntaxPosition += 1
        objCommandItem.Index = iCtr
        objCommandItem.DisplayName = "log file to be archived"
        objCommandItem.InputControlType = InputControlTypeEnum.TextBox
        objCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        ' This first item has no Switch, so its text stands as a bare argument. Unlike the switch
        ' items that follow, it is not flagged with ConcatenateTextValueToPrevText.
        objCommandItem.IsRequired = True
        objCommandItem.AutoQuote = True
        objCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        objCommandItem.SyntaxPosition = iSyntaxPosition
        ' ReDim Preserve enlarges Item to iCtr + 1 slots and keeps the items already stored. On
        ' the first pass Item has no array yet, and this creates one with a single slot, so the
        ' array always has exactly as many slots as items stored so far.
        ReDim Preserve InitializeWEvtUtilArchiveLogData.Item(iCtr)
        InitializeWEvtUtilArchiveLogData.Item(iCtr) = objCommandItem

        ' The locale is optional and has no browse dialog; it is the first item in this list to
        ' carry a Switch.
        objCommandItem = InitializeMyCommandItem()
        iCtr += 1
        iSyntaxPosition += 1
        objCommandItem.Index = iCtr
        objCommandItem.DisplayName = "locale to archive with"
        ' The switch ends in a colon and ConcatenateTextValueToPrevText is set, the same pattern
        ' every switch item that takes a value follows in these lists.
        objCommandItem.Switch = "/l:"
        objCommandItem.InputControlType = InputControlTypeEnum.TextBox
        objCommandItem.AutoQuote = True
        objCommandItem.ConcatenateTextValueToPrevText = True
        objCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        objCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilArchiveLogData.Item(iCtr)
        InitializeWEvtUtilArchiveLogData.Item(iCtr) = objCommandItem


        objCommandItem = InitializeMyCommandItem()
        iCtr += 1
        iSyntaxPosition += 1
        objCommandItem.Index = iCtr
        objCommandItem.DisplayName = "Remote computer"
        objCommandItem.Switch = "/r:"
        ' Group number 54 goes to the remote computer item in all three lists, just as 52, 53, 55
        ' and 56 go to user name, password, authentication type and Unicode. Items that share a
        ' number have the same switch and settings in each list.
        objCommandItem.SharedValuesGroupIndex = 54
        objCommandItem.InputControlType = InputControlTypeEnum.TextBox
        objCommandItem.AutoQuote = True
        objCommandItem.ConcatenateTextValueToPrevText = True
        ' The group 4 colour marks the remote, credential, authentication and Unicode items,
        ' setting them apart from the group 1 colour of the items specific to this command.
        objCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        objCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilArchiveLogData.Item(iCtr)
        InitializeWEvtUtilArchiveLogData.Item(iCtr) = objCommandItem
        'WEvtUtil-UserNameSwitch
        objCommandItem = InitializeMyCommandItem()
        iCtr += 1
        iSyntaxPosition += 1
        objCommandItem.Index = iCtr
        objCommandItem.DisplayName = "User name"
        objCommandItem.Switch = "/u:"
        ' User name depends on the remote computer switch, and the password below depends on the
        ' user name switch, giving a chain from /r: to /u: to /p:. The authentication type depends
        ' on /r: directly.
        objCommandItem.DependencyPolicies = "/r:^14~24"
        objCommandItem.SharedValuesGroupIndex = 52
        objCommandItem.InputControlType = InputControlTypeEnum.TextBox
        objCommandItem.AutoQuote = True
        objCommandItem.ConcatenateTextValueToPrevText = True
        objCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        objCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilArchiveLogData.Item(iCtr)
        InitializeWEvtUtilArchiveLogData.Item(iCtr) = objCommandItem

        'WEvtUtil-PasswordSwitch
        objCommandItem = InitializeMyCommandItem()
        iCtr += 1
        iSyntaxPosition += 1
        objCommandItem.Index = iCtr
        objCommandItem.DisplayName = "password"
        objCommandItem.Switch = "/p:"
        objCommandItem.DependencyPolicies = "/u:^14~24"
        objCommandItem.SharedValuesGroupIndex = 53
        objCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' The password item sets IsPassword and, unlike the other text boxes here, leaves
        ' AutoQuote unset.
        objCommandItem.IsPassword = True
        objCommandItem.ConcatenateTextValueToPrevText = True
        objCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        objCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilArchiveLogData.Item(iCtr)
        InitializeWEvtUtilArchiveLogData.Item(iCtr) = objCommandItem

        ' "Allows you to specify the algorithm used for authenticating the user specified by /u. 
        ' Can be one of Default, Negotiate, Kerberos, or NTLM."
        objCommandItem = InitializeMyCommandItem()
        iCtr += 1
        iSyntaxPosition += 1
        objCommandItem.Index = iCtr
        objCommandItem.DisplayName = "Authentication type"
        objCommandItem.Switch = "/a:"
        objCommandItem.DependencyPolicies = "/r:^14~24"
        objCommandItem.SharedValuesGroupIndex = 55
        objCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        ' IncrementComboIndex is called once with True, True before an item's entries are added,
        ' then once with False, False inside each SetComboBoxData call to supply that entry's
        ' index argument. The argument calls run in the order written, so entries get their
        ' indexes in list order. When adding or reordering entries, keep one False, False call per
        ' entry.
        IncrementComboIndex(True, True)
        ' In each SetComboBoxData call the first string is the label shown in the list and the
        ' second is the entry's text value, here the lower-case authentication name.
        SetComboBoxData(objCommandItem.ComboBoxItems, "default", "default", IncrementComboIndex(False, False))
        SetComboBoxData(objCommandItem.ComboBoxItems, "Negotiate", "negotiate", IncrementComboIndex(False, False))
        SetComboBoxData(objCommandItem.ComboBoxItems, "Kerberos", "kerberos", IncrementComboIndex(False, False))
        SetComboBoxData(objCommandItem.ComboBoxItems, "NTLM", "ntlm", IncrementComboIndex(False, False))
        objCommandItem.ConcatenateTextValueToPrevText = True
        objCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        objCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilArchiveLogData.Item(iCtr)
        InitializeWEvtUtilArchiveLogData.Item(iCtr) = objCommandItem

        'Display the output in Unicode format.
        objCommandItem = InitializeMyCommandItem()
        iCtr += 1
        iSyntaxPosition += 1
        objCommandItem.Index = iCtr
        objCommandItem.DisplayName = "Display output in Unicode"
        objCommandItem.Switch = "/uni:"
        objCommandItem.SharedValuesGroupIndex = 56
        objCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(True, True)
        ' The values true and false are the two text values offered for /uni:, the same pair used
        ' in the other two lists.
        SetComboBoxData(objCommandItem.ComboBoxItems, "true", "true", IncrementComboIndex(False, False))
        SetComboBoxData(objCommandItem.ComboBoxItems, "false", "false", IncrementComboIndex(False, False))
        objCommandItem.ConcatenateTextValueToPrevText = True
        objCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        objCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilArchiveLogData.Item(iCtr)
        InitializeWEvtUtilArchiveLogData.Item(iCtr) = objCommandItem


        ' The help item is created with New rather than InitializeMyCommandItem, so it starts from
        ' the type's plain defaults and sets only the fields shown. It takes the last index and
        ' the last syntax position.
        Dim objHelpCommandItem As MyCommandItem = New MyCommandItem
        iCtr += 1
        iSyntaxPosition += 1
        objHelpCommandItem.Index = iCtr
        objHelpCommandItem.DisplayName = "Help"
        objHelpCommandItem.Switch = "/?"
        objHelpCommandItem.ExecuteOnDBLClick = True
        objHelpCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        objHelpCommandItem.IsHelpItem = True
        objHelpCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilArchiveLogData.Item(iCtr)
        InitializeWEvtUtilArchiveLogData.Item(iCtr) = objHelpCommandItem

        ' Count is one more than the last index: iCtr is 7 after the help item, so Count is 8,
        ' equal to the length of Item.
        InitializeWEvtUtilArchiveLogData.Count = iCtr + 1
    End Function


#End Region
End Module

Module WEvtUtil_ClearLogData
#Region "WEvtUtil_ClearLogData Sub"

    ''' <summary>
    ''' Builds eight items for clearing a log: the required log name and an optional backup file,
    ''' then the same remote, credential, authentication, Unicode and help items as the archive
    ''' list, with the same group numbers and dependency strings.
    ''' </summary>
    Public Function InitializeWEvtUtilClearLogData() As MyCommandItemCollection
        InitializeWEvtUtilClearLogData = Nothing
        InitializeWEvtUtilClearLogData.ExtractDataOfSelectedItemOnly = False
        InitializeWEvtUtilClearLogData.IsEndOfBranch = True
        InitializeWEvtUtilClearLogData.CurrentlySelectedItemIndex = -1
        Dim objCommandItem As New MyCommandItem

        Dim iCtr As Integer = -1

        ' As in the archive list, the shared counter moves once per call; with 8 items the
        ' positions used run from the new counter value plus 1 to plus 8.
        globalNextSyntaxPosition_ += 1
        Dim iSyntaxPosition As Integer = globalNextSyntaxPosition_

        ' Unlike the archive list's first item, the log name sets no BrowseDialogType.
        objCommandItem = InitializeMyCommandItem()
        iCtr += 1
        iSyntaxPosition += 1
        objCommandItem.Index = iCtr
        objCommandItem.DisplayName = "log name"
        objCommandItem.InputControlType = InputControlTypeEnum.TextBox
        objCommandItem.IsRequired = True
        objCommandItem.AutoQuote = True
        objCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        objCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilClearLogData.Item(iCtr)
        InitializeWEvtUtilClearLogData.Item(iCtr) = objCommandItem

        objCommandItem = InitializeMyCommandItem()
        iCtr += 1
        iSyntaxPosition += 1
        objCommandItem.Index = iCtr
        objCommandItem.DisplayName = "Backup the cleared events to file"
        objCommandItem.Switch = "/bu:"
        objCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' The backup target uses a save dialog, and FileFilterString restricts it to .evtx files,
        ' using the label|pattern form of a file dialog filter.
        objCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        objCommandItem.AutoQuote = True
        objCommandItem.FileFilterString = "Event files(*.evtx)|*.evtx"
        objCommandItem.ConcatenateTextValueToPrevText = True
        objCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        objCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilClearLogData.Item(iCtr)
        InitializeWEvtUtilClearLogData.Item(iCtr) = objCommandItem

        objCommandItem = InitializeMyCommandItem()
        iCtr += 1
        iSyntaxPosition += 1
        objCommandItem.Index = iCtr
        objCommandItem.DisplayName = "Remote computer"
        objCommandItem.Switch = "/r:"
        ' From here to the help item the blocks match the archive list item for item, at the same
        ' indexes 2 to 7.
        objCommandItem.SharedValuesGroupIndex = 54
        objCommandItem.InputControlType = InputControlTypeEnum.TextBox
        objCommandItem.AutoQuote = True
        objCommandItem.ConcatenateTextValueToPrevText = True
        objCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        objCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilClearLogData.Item(iCtr)
        InitializeWEvtUtilClearLogData.Item(iCtr) = objCommandItem

        'WEvtUtil-UserNameSwitch
        objCommandItem = InitializeMyCommandItem()
        iCtr += 1
        iSyntaxPosition += 1
        objCommandItem.Index = iCtr
        objCommandItem.DisplayName = "User name"
        objCommandItem.Switch = "/u:"
        objCommandItem.DependencyPolicies = "/r:^14~24"
        objCommandItem.SharedValuesGroupIndex = 52
        objCommandItem.InputControlType = InputControlTypeEnum.TextBox
        objCommandItem.AutoQuote = True
        objCommandItem.ConcatenateTextValueToPrevText = True
        objCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        objCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilClearLogData.Item(iCtr)
        InitializeWEvtUtilClearLogData.Item(iCtr) = objCommandItem

        'WEvtUtil-PasswordSwitch
        objCommandItem = InitializeMyCommandItem()
        iCtr += 1
        iSyntaxPosition += 1
        objCommandItem.Index = iCtr
        objCommandItem.DisplayName = "password"
        objCommandItem.Switch = "/p:"
        objCommandItem.DependencyPolicies = "/u:^14~24"
        objCommandItem.SharedValuesGroupIndex = 53
        objCommandItem.InputControlType = InputControlTypeEnum.TextBox
        objCommandItem.IsPassword = True
        objCommandItem.ConcatenateTextValueToPrevText = True
        objCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        objCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilClearLogData.Item(iCtr)
        InitializeWEvtUtilClearLogData.Item(iCtr) = objCommandItem

        ' "Allows you to specify the algorithm used for authenticating the user specified by /u. 
        ' Can be one of Default, Negotiate, Kerberos, or NTLM."
        objCommandItem = InitializeMyCommandItem()
        iCtr += 1
        iSyntaxPosition += 1
        objCommandItem.Index = iCtr
        objCommandItem.DisplayName = "Authentication type"
        objCommandItem.Switch = "/a:"
        objCommandItem.DependencyPolicies = "/r:^14~24"
        objCommandItem.SharedValuesGroupIndex = 55
        objCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(objCommandItem.ComboBoxItems, "default", "default", IncrementComboIndex(False, False))
        SetComboBoxData(objCommandItem.ComboBoxItems, "Negotiate", "negotiate", IncrementComboIndex(False, False))
        SetComboBoxData(objCommandItem.ComboBoxItems, "Kerberos", "kerberos", IncrementComboIndex(False, False))
        SetComboBoxData(objCommandItem.ComboBoxItems, "NTLM", "ntlm", IncrementComboIndex(False, False))
        objCommandItem.ConcatenateTextValueToPrevText = True
        objCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        objCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilClearLogData.Item(iCtr)
        InitializeWEvtUtilClearLogData.Item(iCtr) = objCommandItem

        'Display the output in Unicode format.
        objCommandItem = InitializeMyCommandItem()
        iCtr += 1
        iSyntaxPosition += 1
        objCommandItem.Index = iCtr
        objCommandItem.DisplayName = "Display output in Unicode"
        objCommandItem.Switch = "/uni:"
        objCommandItem.SharedValuesGroupIndex = 56
        objCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(objCommandItem.ComboBoxItems, "true", "true", IncrementComboIndex(False, False))
        SetComboBoxData(objCommandItem.ComboBoxItems, "false", "false", IncrementComboIndex(False, False))
        objCommandItem.ConcatenateTextValueToPrevText = True
        objCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        objCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilClearLogData.Item(iCtr)
        InitializeWEvtUtilClearLogData.Item(iCtr) = objCommandItem

        Dim objHelpCommandItem As MyCommandItem = New MyCommandItem
        iCtr += 1
        iSyntaxPosition += 1
        objHelpCommandItem.Index = iCtr
        objHelpCommandItem.DisplayName = "Help"
        objHelpCommandItem.Switch = "/?"
        objHelpCommandItem.ExecuteOnDBLClick = True
        objHelpCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        objHelpCommandItem.IsHelpItem = True
        objHelpCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilClearLogData.Item(iCtr)
        InitializeWEvtUtilClearLogData.Item(iCtr) = objHelpCommandItem

        ' Eight items, indexes 0 to 7, so Count is 8.
        InitializeWEvtUtilClearLogData.Count = iCtr + 1
    End Function

#End Region
End Module

Module WEvtUtil_ExportLog
#Region "WEvtUtil_ExportLog Sub"

    ''' <summary>
    ''' Builds eleven items for exporting events. They are a required source path and a required
    ''' target file, a choice of how to read the source, an optional XPath query and an overwrite
    ''' choice, followed by the shared remote, credential, authentication and Unicode items and
    ''' help.
    ''' </summary>
    Public Function InitializeWEvtUtilExportLogData() As MyCommandItemCollection
        InitializeWEvtUtilExportLogData = Nothing
        InitializeWEvtUtilExportLogData.ExtractDataOfSelectedItemOnly = False
        InitializeWEvtUtilExportLogData.IsEndOfBranch = True
        InitializeWEvtUtilExportLogData.CurrentlySelectedItemIndex = -1
        Dim objCommandItem As New MyCommandItem

        Dim iCtr As Integer = -1

        globalNextSyntaxPosition_ += 1
        Dim iSyntaxPosition As Integer = globalNextSyntaxPosition_

        objCommandItem = InitializeMyCommandItem()
        iCtr += 1
        iSyntaxPosition += 1
        objCommandItem.Index = iCtr
        objCommandItem.DisplayName = "path (log name)"
        objCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' The source uses an open dialog and the target below uses a save dialog. Both are
        ' required, whereas each of the other two lists has a single required item.
        objCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        objCommandItem.IsRequired = True
        objCommandItem.AutoQuote = True
        objCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        objCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilExportLogData.Item(iCtr)
        InitializeWEvtUtilExportLogData.Item(iCtr) = objCommandItem

        objCommandItem = InitializeMyCommandItem()
        iCtr += 1
        iSyntaxPosition += 1
        objCommandItem.Index = iCtr
        objCommandItem.DisplayName = "file to store exported events"
        objCommandItem.InputControlType = InputControlTypeEnum.TextBox
        objCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        objCommandItem.IsRequired = True
        objCommandItem.AutoQuote = True
        objCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        objCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilExportLogData.Item(iCtr)
        InitializeWEvtUtilExportLogData.Item(iCtr) = objCommandItem

        objCommandItem = InitializeMyCommandItem()
        iCtr += 1
        iSyntaxPosition += 1
        objCommandItem.Index = iCtr
        objCommandItem.DisplayName = "type of path"
        ' This item has no Switch; instead each entry's text value is a complete switch with its
        ' value, /lf:true or /sq:true, and ForceTextValueColorToSwitchColor applies to that text.
        ' It sets neither IsRequired, AutoQuote nor ConcatenateTextValueToPrevText.
        objCommandItem.ForceTextValueColorToSwitchColor = True
        objCommandItem.InputControlType = InputControlTypeEnum.ComboBox

        IncrementComboIndex(True, True)
        ' Entries here carry long readable labels while their values carry the whole switch text,
        ' so a change to a switch name must be made in the value string.
        SetComboBoxData(objCommandItem.ComboBoxItems, "Path is the path to a log file", "/lf:true", IncrementComboIndex(False, False))
        SetComboBoxData(objCommandItem.ComboBoxItems, "path is the path to a file that contains a structured query.", "/sq:true", IncrementComboIndex(False, False))
        objCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        objCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilExportLogData.Item(iCtr)
        InitializeWEvtUtilExportLogData.Item(iCtr) = objCommandItem


        objCommandItem = InitializeMyCommandItem()
        iCtr += 1
        iSyntaxPosition += 1
        objCommandItem.Index = iCtr
        objCommandItem.DisplayName = "XPath query for events to export"
        objCommandItem.Switch = "/q:"
        ' The query depends on the text value /sq:true from the type-of-path entries above rather
        ' than on a switch text like the other dependency strings. The two strings are identical,
        ' so if one is edited, edit the other to match.
        objCommandItem.DependencyPolicies = "/sq:true^24~0"
        objCommandItem.InputControlType = InputControlTypeEnum.TextBox
        objCommandItem.AutoQuote = True
        objCommandItem.ConcatenateTextValueToPrevText = True
        objCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        objCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilExportLogData.Item(iCtr)
        InitializeWEvtUtilExportLogData.Item(iCtr) = objCommandItem

        objCommandItem = InitializeMyCommandItem()
        iCtr += 1
        iSyntaxPosition += 1
        objCommandItem.Index = iCtr
        objCommandItem.DisplayName = "overwrite"
        ' The overwrite choice maps readable labels to the text values true and false for /ow:.
        objCommandItem.Switch = "/ow:"
        objCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(objCommandItem.ComboBoxItems, "overwrite without confirmation", "true", IncrementComboIndex(False, False))
        SetComboBoxData(objCommandItem.ComboBoxItems, "do not overwrite", "false", IncrementComboIndex(False, False))
        objCommandItem.ConcatenateTextValueToPrevText = True
        objCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        objCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilExportLogData.Item(iCtr)
        InitializeWEvtUtilExportLogData.Item(iCtr) = objCommandItem
        'objCommandItem end

        'WEvtUtil-RemoteComputerSwitch
        objCommandItem = InitializeMyCommandItem()
        ' From here the items copy the remote, user name, password, authentication and Unicode
        ' items of the other two lists, at indexes 5 to 9 instead of 2 to 6.
        iCtr += 1
        iSyntaxPosition += 1
        objCommandItem.Index = iCtr
        objCommandItem.DisplayName = "Remote computer"
        objCommandItem.Switch = "/r:"
        objCommandItem.SharedValuesGroupIndex = 54
        objCommandItem.InputControlType = InputControlTypeEnum.TextBox
        objCommandItem.AutoQuote = True
        objCommandItem.ConcatenateTextValueToPrevText = True
        objCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        objCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilExportLogData.Item(iCtr)
        InitializeWEvtUtilExportLogData.Item(iCtr) = objCommandItem
        'WEvtUtil-RemoteComputerSwitch end

        'WEvtUtil-UserNameSwitch
        objCommandItem = InitializeMyCommandItem()
        iCtr += 1
        iSyntaxPosition += 1
        objCommandItem.Index = iCtr
        objCommandItem.DisplayName = "User name"
        objCommandItem.Switch = "/u:"
        objCommandItem.DependencyPolicies = "/r:^14~24"
        objCommandItem.SharedValuesGroupIndex = 52
        objCommandItem.InputControlType = InputControlTypeEnum.TextBox
        objCommandItem.AutoQuote = True
        objCommandItem.ConcatenateTextValueToPrevText = True
        objCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        objCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilExportLogData.Item(iCtr)
        InitializeWEvtUtilExportLogData.Item(iCtr) = objCommandItem

        'WEvtUtil-PasswordSwitch
        objCommandItem = InitializeMyCommandItem()
        iCtr += 1
        iSyntaxPosition += 1
        objCommandItem.Index = iCtr
        objCommandItem.DisplayName = "password"
        objCommandItem.Switch = "/p:"
        objCommandItem.DependencyPolicies = "/u:^14~24"
        objCommandItem.SharedValuesGroupIndex = 53
        objCommandItem.InputControlType = InputControlTypeEnum.TextBox
        objCommandItem.IsPassword = True
        objCommandItem.ConcatenateTextValueToPrevText = True
        objCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        objCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilExportLogData.Item(iCtr)
        InitializeWEvtUtilExportLogData.Item(iCtr) = objCommandItem
        'WEvtUtil-PasswordSwitch end

        ' Authentication type...
        objCommandItem = InitializeMyCommandItem()
        iCtr += 1
        iSyntaxPosition += 1
        objCommandItem.Index = iCtr
        objCommandItem.DisplayName = "Authentication type"
        objCommandItem.Switch = "/a:"
        objCommandItem.DependencyPolicies = "/r:^14~24"
        objCommandItem.SharedValuesGroupIndex = 55
        objCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(objCommandItem.ComboBoxItems, "default", "default", IncrementComboIndex(False, False))
        SetComboBoxData(objCommandItem.ComboBoxItems, "Negotiate", "negotiate", IncrementComboIndex(False, False))
        SetComboBoxData(objCommandItem.ComboBoxItems, "Kerberos", "kerberos", IncrementComboIndex(False, False))
        SetComboBoxData(objCommandItem.ComboBoxItems, "NTLM", "ntlm", IncrementComboIndex(False, False))
        objCommandItem.ConcatenateTextValueToPrevText = True
        objCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        objCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilExportLogData.Item(iCtr)
        InitializeWEvtUtilExportLogData.Item(iCtr) = objCommandItem

        'Display the output in Unicode format.
        objCommandItem = InitializeMyCommandItem()
        iCtr += 1
        iSyntaxPosition += 1
        objCommandItem.Index = iCtr
        objCommandItem.DisplayName = "Display output in Unicode"
        objCommandItem.Switch = "/uni:"
        objCommandItem.SharedValuesGroupIndex = 56
        objCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(objCommandItem.ComboBoxItems, "true", "true", IncrementComboIndex(False, False))
        SetComboBoxData(objCommandItem.ComboBoxItems, "false", "false", IncrementComboIndex(False, False))
        objCommandItem.ConcatenateTextValueToPrevText = True
        objCommandItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        objCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilExportLogData.Item(iCtr)
        InitializeWEvtUtilExportLogData.Item(iCtr) = objCommandItem


        ' The help item lands at index 10, the last slot.
        Dim objHelpCommandItem As MyCommandItem = New MyCommandItem
        iCtr += 1
        iSyntaxPosition += 1
        objHelpCommandItem.Index = iCtr
        objHelpCommandItem.DisplayName = "Help"
        objHelpCommandItem.Switch = "/?"
        objHelpCommandItem.ExecuteOnDBLClick = True
        objHelpCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        objHelpCommandItem.IsHelpItem = True
        objHelpCommandItem.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeWEvtUtilExportLogData.Item(iCtr)
        InitializeWEvtUtilExportLogData.Item(iCtr) = objHelpCommandItem

        ' iCtr ends at 10, so Count is 11. If globalNextSyntaxPosition_ is 100 on entry, the
        ' positions used run from 102 to 112.
        InitializeWEvtUtilExportLogData.Count = iCtr + 1
    End Function

#End Region
End Module
