''' <summary>
''' Builds the list of options offered for the wbadmin enable backup command. The list covers
''' storage targets to add or remove, backup times, volumes to include, two check-box switches and a
''' final Help entry. The single function fills a MyCommandItemCollection one entry at a time: it
''' creates each entry with InitializeMyCommandItem, sets its switch, input control and colour, and
''' appends it with ReDim Preserve. Entry indexes run from 0 to 6 in the order added. Syntax
''' positions are numbered upward from the shared Declarations.globalNextSyntaxPosition_ counter,
''' which this function advances only once per call.
''' </summary>
Module WbAdmin_EnableBackup

    Function InitializeWbAdminEnableBackupData() As MyCommandItemCollection

        ' The collection-level flags are set before any entry exists; CurrentlySelectedItemIndex
        ' starts at -1, below every valid index, so no entry counts as selected yet.
        InitializeWbAdminEnableBackupData.ExtractDataOfSelectedItemOnly = False
        InitializeWbAdminEnableBackupData.IsEndOfBranch = True
        InitializeWbAdminEnableBackupData.CurrentlySelectedItemIndex = -1

        Dim newItem As MyCommandItem
        ' Starts at -1 and is incremented before each use, so the first entry gets index 0 and the
        ' value after the last append is the highest valid index.
        Dim newCommandItemIndex As Integer = -1
        Dim newCommandSyntaxPosition As Integer
        ' The shared counter moves by one only, while the local copy moves once per entry; with
        ' the counter at 10 on entry it ends at 11, and the seven entries take positions 12
        ' through 18.
        Declarations.globalNextSyntaxPosition_ = Declarations.globalNextSyntaxPosition_ + 1
        newCommandSyntaxPosition = Declarations.globalNextSyntaxPosition_

        'destination path of backup

        newItem = InitializeMyCommandItem()


        newCommandItemIndex = newCommandItemIndex + 1
        newCommandSyntaxPosition = newCommandSyntaxPosition + 1

        newItem.Index = newCommandItemIndex
        newItem.DisplayName = "add storage location for backups"
        newItem.Switch = "-addtarget:"

        newItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        newItem.BrowseDialogType = Declarations.BrowseDialogTypeStruct.Folder

        ' Text entries set AutoQuote and ConcatenateTextValueToPrevText, and their switches end in
        ' a colon; the check-box entries further down set neither flag and keep what
        ' InitializeMyCommandItem gives them.
        newItem.AutoQuote = True
        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_

        newItem.SyntaxPosition = newCommandSyntaxPosition

        ' ReDim Preserve keeps the entries already stored while growing the array to the new
        ' highest index, so the order of these blocks is the order of Item.
        ReDim Preserve InitializeWbAdminEnableBackupData.Item(newCommandItemIndex)
        InitializeWbAdminEnableBackupData.Item(newCommandItemIndex) = newItem

        newItem = InitializeMyCommandItem()


        newCommandItemIndex = newCommandItemIndex + 1
        newCommandSyntaxPosition = newCommandSyntaxPosition + 1

        newItem.Index = newCommandItemIndex
        newItem.DisplayName = "remove storage location for backups"
        newItem.Switch = "-removetarget:"

        newItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        newItem.BrowseDialogType = Declarations.BrowseDialogTypeStruct.Folder

        newItem.AutoQuote = True
        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_

        newItem.SyntaxPosition = newCommandSyntaxPosition

        ReDim Preserve InitializeWbAdminEnableBackupData.Item(newCommandItemIndex)
        InitializeWbAdminEnableBackupData.Item(newCommandItemIndex) = newItem

        'affect daily backup times that can be set.

        newItem = InitializeMyCommandItem()


        newCommandItemIndex = newCommandItemIndex + 1
        newCommandSyntaxPosition = newCommandSyntaxPosition + 1

        newItem.Index = newCommandItemIndex
        newItem.DisplayName = "Time(s) To Run Backup (hh-mm)"
        newItem.Switch = "-schedule:"

        ' Unlike the entries around it, this text entry sets no BrowseDialogType, so it keeps
        ' whatever value InitializeMyCommandItem gives.
        newItem.InputControlType = Declarations.InputControlTypeEnum.TextBox


        newItem.AutoQuote = True
        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_

        newItem.SyntaxPosition = newCommandSyntaxPosition

        ReDim Preserve InitializeWbAdminEnableBackupData.Item(newCommandItemIndex)
        InitializeWbAdminEnableBackupData.Item(newCommandItemIndex) = newItem

        newItem = InitializeMyCommandItem()


        newCommandItemIndex = newCommandItemIndex + 1
        newCommandSyntaxPosition = newCommandSyntaxPosition + 1

        newItem.Index = newCommandItemIndex
        newItem.DisplayName = "Volumes To Include (drive letters/ mount points/GUID-based)"
        newItem.Switch = "-include:"


        newItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        newItem.BrowseDialogType = Declarations.BrowseDialogTypeStruct.Folder

        newItem.AutoQuote = True
        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_

        newItem.SyntaxPosition = newCommandSyntaxPosition

        ReDim Preserve InitializeWbAdminEnableBackupData.Item(newCommandItemIndex)
        InitializeWbAdminEnableBackupData.Item(newCommandItemIndex) = newItem


        newItem = InitializeMyCommandItem()


        newCommandItemIndex = newCommandItemIndex + 1
        newCommandSyntaxPosition = newCommandSyntaxPosition + 1

        newItem.Index = newCommandItemIndex
        newItem.DisplayName = "include all Critical volumes"
        newItem.Switch = "-allcritical"

        ' This switch has no trailing colon, and the entry uses a check box rather than a text
        ' box, so no AutoQuote or concatenation flags are set.
        newItem.InputControlType = Declarations.InputControlTypeEnum.CheckBox

        newItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_

        newItem.SyntaxPosition = newCommandSyntaxPosition

        ReDim Preserve InitializeWbAdminEnableBackupData.Item(newCommandItemIndex)
        InitializeWbAdminEnableBackupData.Item(newCommandItemIndex) = newItem


        newItem = InitializeMyCommandItem()


        newCommandItemIndex = newCommandItemIndex + 1
        newCommandSyntaxPosition = newCommandSyntaxPosition + 1

        newItem.Index = newCommandItemIndex
        newItem.DisplayName = "run command without prompts"
        newItem.Switch = "-quiet"

        newItem.InputControlType = Declarations.InputControlTypeEnum.CheckBox


        newItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_

        newItem.SyntaxPosition = newCommandSyntaxPosition

        ReDim Preserve InitializeWbAdminEnableBackupData.Item(newCommandItemIndex)
        InitializeWbAdminEnableBackupData.Item(newCommandItemIndex) = newItem

        ' The help entry is declared directly rather than built by InitializeMyCommandItem, so
        ' every field not assigned below stays at the type's declared default instead of the
        ' values that function sets.
        Dim helpItem As MyCommandItem
        'help
        newCommandItemIndex = newCommandItemIndex + 1
        newCommandSyntaxPosition = newCommandSyntaxPosition + 1

        helpItem.Index = newCommandItemIndex
        helpItem.DisplayName = "Help"
        helpItem.Switch = "-?"
        helpItem.ExecuteOnDBLClick = True
        helpItem.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True
        helpItem.SyntaxPosition = newCommandSyntaxPosition

        ReDim Preserve InitializeWbAdminEnableBackupData.Item(newCommandItemIndex)
        InitializeWbAdminEnableBackupData.Item(newCommandItemIndex) = helpItem

        ' Count is the last index plus one, here 7, and is set after the final append so it
        ' matches the length of Item.
        InitializeWbAdminEnableBackupData.Count = newCommandItemIndex + 1

    End Function

End Module
