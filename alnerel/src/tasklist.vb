' Builds the option tables for three commands, each as a MyCommandItemCollection whose last entry
' is a help item with switch /?. Two of the builders preallocate 26 slots, fill entries through a
' running ItemIndex and SyntaxPosition, and then shrink the array to the used length. The third
' sizes its array exactly up front and writes every index and syntax position as a literal.
' Entries carry a display name, switch, input control type and background color group, and
' switches that exclude each other name each other in ExclusiveList. None of the three reads or
' changes a shared counter, and in each table the first entry has syntax position 2.
Option Strict On
Option Explicit On

''' <summary>
''' Option table for the task termination command: eight entries plus help, nine in all.
''' </summary>
Module TaskKill
    ''' <summary>
    ''' Returns the collection with Item trimmed to exactly Count entries.
    ''' </summary>
    Public Function InitializeTaskKillData() As MyCommandItemCollection
        ' Preallocates 26 slots (indices 0 to 25). More than 26 entries would raise
        ' IndexOutOfRangeException at one of the assignments below, so raise this bound before
        ' adding entries.
        ReDim InitializeTaskKillData.Item(25)
        InitializeTaskKillData.ExtractDataOfSelectedItemOnly = False
        InitializeTaskKillData.CurrentlySelectedItemIndex = -1
        InitializeTaskKillData.IsEndOfBranch = True

        Dim HelpMyCommandItem As MyCommandItem = Nothing

        ' ItemIndex and SyntaxPosition are both incremented before each entry, so SyntaxPosition
        ' is always ItemIndex + 2. The first entry gets index 0 and position 2, and the help entry
        ' gets index 8 and position 10.
        Dim ItemIndex As Integer = -1
        Dim SyntaxPosition As Integer = 1

        ' HelpMyCommandItem is reused for every entry. Reassigning it from InitializeMyCommandItem
        ' at the start of each block keeps earlier field values from leaking into the next entry.
        HelpMyCommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : HelpMyCommandItem.Index = ItemIndex
        HelpMyCommandItem.DisplayName = "System"
        HelpMyCommandItem.Switch = "/S"
        HelpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        HelpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        HelpMyCommandItem.SyntaxPosition = SyntaxPosition
        InitializeTaskKillData.Item(ItemIndex) = HelpMyCommandItem

        HelpMyCommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : HelpMyCommandItem.Index = ItemIndex
        HelpMyCommandItem.DisplayName = "User Name"
        HelpMyCommandItem.Switch = "/U"
        HelpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' Of the entries in this table, only the user name entry sets BrowseDialogType, to Users.
        HelpMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        HelpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        HelpMyCommandItem.SyntaxPosition = SyntaxPosition
        InitializeTaskKillData.Item(ItemIndex) = HelpMyCommandItem

        HelpMyCommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : HelpMyCommandItem.Index = ItemIndex
        HelpMyCommandItem.DisplayName = "Password"
        HelpMyCommandItem.IsPassword = True
        HelpMyCommandItem.Switch = "/P"
        HelpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        HelpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        HelpMyCommandItem.SyntaxPosition = SyntaxPosition
        InitializeTaskKillData.Item(ItemIndex) = HelpMyCommandItem

        HelpMyCommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : HelpMyCommandItem.Index = ItemIndex
        HelpMyCommandItem.DisplayName = "Forcefully Terminate Process(es)"
        HelpMyCommandItem.Switch = "/F"
        HelpMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        HelpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        HelpMyCommandItem.SyntaxPosition = SyntaxPosition
        InitializeTaskKillData.Item(ItemIndex) = HelpMyCommandItem

        HelpMyCommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : HelpMyCommandItem.Index = ItemIndex
        HelpMyCommandItem.DisplayName = "Filter"
        HelpMyCommandItem.Switch = "/FI"
        ' The filter sets AlwaysQuote, a separate flag from the AutoQuote that the SetX text
        ' entries use. No entry in this file sets AutoQuote except the CACLS file name.
        HelpMyCommandItem.AlwaysQuote = True
        HelpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        HelpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        HelpMyCommandItem.SyntaxPosition = SyntaxPosition
        InitializeTaskKillData.Item(ItemIndex) = HelpMyCommandItem

        HelpMyCommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : HelpMyCommandItem.Index = ItemIndex
        HelpMyCommandItem.DisplayName = "Process ID"
        HelpMyCommandItem.Switch = "/PID"
        ' /PID and /IM each list the other in ExclusiveList, with dashes delimiting each name.
        ' These two use color group 3, while the other non-help entries use group 1.
        HelpMyCommandItem.ExclusiveList = "-/IM-"
        HelpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        HelpMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        HelpMyCommandItem.SyntaxPosition = SyntaxPosition
        InitializeTaskKillData.Item(ItemIndex) = HelpMyCommandItem

        HelpMyCommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : HelpMyCommandItem.Index = ItemIndex
        HelpMyCommandItem.DisplayName = "Image Name"
        HelpMyCommandItem.Switch = "/IM"
        HelpMyCommandItem.ExclusiveList = "-/PID-"
        HelpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        HelpMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        HelpMyCommandItem.SyntaxPosition = SyntaxPosition
        InitializeTaskKillData.Item(ItemIndex) = HelpMyCommandItem

        HelpMyCommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : HelpMyCommandItem.Index = ItemIndex
        HelpMyCommandItem.DisplayName = "Tree Kill"
        HelpMyCommandItem.Switch = "/T"
        HelpMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        HelpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        HelpMyCommandItem.SyntaxPosition = SyntaxPosition
        InitializeTaskKillData.Item(ItemIndex) = HelpMyCommandItem

        ' Reset to Nothing rather than to an InitializeMyCommandItem result, so the help entry
        ' holds only the fields set below.
        HelpMyCommandItem = Nothing
        ItemIndex += 1 : SyntaxPosition += 1 : HelpMyCommandItem.Index = ItemIndex
        HelpMyCommandItem.DisplayName = "Help"
        HelpMyCommandItem.Switch = "/?"
        HelpMyCommandItem.ExecuteOnDBLClick = True
        HelpMyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpMyCommandItem.IsHelpItem = True
        HelpMyCommandItem.SyntaxPosition = SyntaxPosition

        InitializeTaskKillData.Item(ItemIndex) = HelpMyCommandItem
        ' Trims the 26-slot array to ItemIndex + 1 = 9 slots, dropping the unused tail while
        ' keeping the filled entries.
        ReDim Preserve InitializeTaskKillData.Item(ItemIndex)

        ' Count matches the trimmed array length.
        InitializeTaskKillData.Count = ItemIndex + 1
    End Function
End Module

''' <summary>
''' Option table for the task listing command: nine entries plus help, ten in all, built the same
''' way as TaskKill.
''' </summary>
Module TaskList
    ''' <summary>
    ''' Starts with 26 preallocated slots and ends with Item trimmed to Count entries.
    ''' </summary>
    Public Function InitializeTaskListData() As MyCommandItemCollection
        ReDim InitializeTaskListData.Item(25)
        InitializeTaskListData.ExtractDataOfSelectedItemOnly = False
        InitializeTaskListData.CurrentlySelectedItemIndex = -1

        InitializeTaskListData.IsEndOfBranch = True

        Dim HelpMyCommandItem As MyCommandItem = Nothing

        Dim ItemIndex As Integer = -1
        ' The same scheme as TaskKill: position = index + 2, so the entries run from position 2 to
        ' 11.
        Dim SyntaxPosition As Integer = 1

        HelpMyCommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : HelpMyCommandItem.Index = ItemIndex
        HelpMyCommandItem.DisplayName = "System"
        HelpMyCommandItem.Switch = "/S"
        HelpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        HelpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        HelpMyCommandItem.SyntaxPosition = SyntaxPosition
        InitializeTaskListData.Item(ItemIndex) = HelpMyCommandItem

        HelpMyCommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : HelpMyCommandItem.Index = ItemIndex
        HelpMyCommandItem.DisplayName = "User Name"
        HelpMyCommandItem.Switch = "/U"
        HelpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        HelpMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        HelpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        HelpMyCommandItem.SyntaxPosition = SyntaxPosition
        InitializeTaskListData.Item(ItemIndex) = HelpMyCommandItem

        HelpMyCommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : HelpMyCommandItem.Index = ItemIndex
        HelpMyCommandItem.DisplayName = "Password"
        HelpMyCommandItem.IsPassword = True
        HelpMyCommandItem.Switch = "/P"
        HelpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        HelpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        HelpMyCommandItem.SyntaxPosition = SyntaxPosition
        InitializeTaskListData.Item(ItemIndex) = HelpMyCommandItem

        HelpMyCommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : HelpMyCommandItem.Index = ItemIndex
        HelpMyCommandItem.DisplayName = "Module"
        HelpMyCommandItem.Switch = "/M"
        ' /M, /SVC and /V each exclude the other two, so at most one of the three can be combined
        ' with the rest. All three share color group 2.
        HelpMyCommandItem.ExclusiveList = "/V-/SVC-"
        HelpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        HelpMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        HelpMyCommandItem.SyntaxPosition = SyntaxPosition
        InitializeTaskListData.Item(ItemIndex) = HelpMyCommandItem

        HelpMyCommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : HelpMyCommandItem.Index = ItemIndex
        HelpMyCommandItem.DisplayName = "Display Services In Each Process"
        HelpMyCommandItem.Switch = "/SVC"
        HelpMyCommandItem.ExclusiveList = "/M-/V-"
        HelpMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        HelpMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        HelpMyCommandItem.SyntaxPosition = SyntaxPosition
        InitializeTaskListData.Item(ItemIndex) = HelpMyCommandItem

        HelpMyCommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : HelpMyCommandItem.Index = ItemIndex
        HelpMyCommandItem.DisplayName = "Display Verbose Information"
        HelpMyCommandItem.Switch = "/V"
        HelpMyCommandItem.ExclusiveList = "/M-/SVC-"
        HelpMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        HelpMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        HelpMyCommandItem.SyntaxPosition = SyntaxPosition
        InitializeTaskListData.Item(ItemIndex) = HelpMyCommandItem

        HelpMyCommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : HelpMyCommandItem.Index = ItemIndex
        HelpMyCommandItem.DisplayName = "Filter"
        HelpMyCommandItem.Switch = "/FI"
        HelpMyCommandItem.AlwaysQuote = True
        HelpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        HelpMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        HelpMyCommandItem.SyntaxPosition = SyntaxPosition
        InitializeTaskListData.Item(ItemIndex) = HelpMyCommandItem

        HelpMyCommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : HelpMyCommandItem.Index = ItemIndex
        HelpMyCommandItem.DisplayName = "Output Format"
        HelpMyCommandItem.Switch = "/FO"
        ' The combo list is sized twice: Count = 3 and ReDim Item(2), which gives indices 0 to 2,
        ' must agree. Each option pairs a shown DisplayName with a Switch value, for example
        ' 'Table' with TABLE.
        HelpMyCommandItem.ComboBoxItems.Count = 3
        ReDim HelpMyCommandItem.ComboBoxItems.Item(2)

        ' The option slots are filled in index order, and each sets both fields.
        HelpMyCommandItem.ComboBoxItems.Item(0).DisplayName = "Table"
        HelpMyCommandItem.ComboBoxItems.Item(0).Switch = "TABLE"

        HelpMyCommandItem.ComboBoxItems.Item(1).DisplayName = "List"
        HelpMyCommandItem.ComboBoxItems.Item(1).Switch = "LIST"

        HelpMyCommandItem.ComboBoxItems.Item(2).DisplayName = "CSV"
        HelpMyCommandItem.ComboBoxItems.Item(2).Switch = "CSV"

        HelpMyCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        HelpMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        HelpMyCommandItem.SyntaxPosition = SyntaxPosition
        InitializeTaskListData.Item(ItemIndex) = HelpMyCommandItem

        HelpMyCommandItem = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : HelpMyCommandItem.Index = ItemIndex
        HelpMyCommandItem.DisplayName = "No Column Header"
        HelpMyCommandItem.Switch = "/NH"
        HelpMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        HelpMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        HelpMyCommandItem.SyntaxPosition = SyntaxPosition
        InitializeTaskListData.Item(ItemIndex) = HelpMyCommandItem

        ' As in TaskKill, the help entry starts from Nothing, so it gets no InputControlType.
        HelpMyCommandItem = Nothing
        ItemIndex += 1 : SyntaxPosition += 1 : HelpMyCommandItem.Index = ItemIndex
        HelpMyCommandItem.DisplayName = "Help"
        HelpMyCommandItem.Switch = "/?"
        HelpMyCommandItem.ExecuteOnDBLClick = True
        HelpMyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpMyCommandItem.IsHelpItem = True
        HelpMyCommandItem.SyntaxPosition = SyntaxPosition

        InitializeTaskListData.Item(ItemIndex) = HelpMyCommandItem
        ' Trims to ItemIndex + 1 = 10 slots.
        ReDim Preserve InitializeTaskListData.Item(ItemIndex)

        InitializeTaskListData.Count = ItemIndex + 1
    End Function
End Module

''' <summary>
''' Option table for the access control list command: eight entries plus help, written with fixed
''' indices instead of counters.
''' </summary>
Module CACLS
    Public Function InitializeCACLSData() As MyCommandItemCollection
        ' Inside the With block, members written with a leading dot refer to the return value
        ' InitializeCACLSData.
        With InitializeCACLSData
            ' Count 9 and ReDim .Item(8) are set together up front. Adding an entry means raising
            ' both, moving the help entry's Index and SyntaxPosition, and renumbering any entries
            ' after the insertion point.
            .Count = 9 : ReDim .Item(8)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim TMCI As MyCommandItem = Nothing


            ' Each entry restarts from Nothing instead of from InitializeMyCommandItem, so nothing
            ' from the previous block remains in TMCI.
            TMCI = Nothing
            ' The file name entry has no switch and is required. Its syntax position 2 puts it
            ' ahead of every flag, and each later entry's position is its Index + 2.
            TMCI.Index = 0 : TMCI.DisplayName = "File Name"
            TMCI.InputControlType = InputControlTypeEnum.TextBox
            TMCI.AutoQuote = True
            TMCI.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            TMCI.IsRequired = True
            ' Color groups: 4 for the file name, 1 for the /T, /E and /C check boxes, and 2 for
            ' the four access-right text boxes.
            TMCI.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            TMCI.SyntaxPosition = 2
            .Item(0) = TMCI

            TMCI = Nothing
            TMCI.Index = 1 : TMCI.DisplayName = "Change Current Directory & All Sub-directories"
            TMCI.Switch = "/T"
            TMCI.InputControlType = InputControlTypeEnum.CheckBox
            TMCI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            TMCI.SyntaxPosition = 3
            .Item(1) = TMCI

            TMCI = Nothing
            TMCI.Index = 2 : TMCI.DisplayName = "Edit Instead Of Replace"
            TMCI.Switch = "/E"
            TMCI.InputControlType = InputControlTypeEnum.CheckBox
            TMCI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            TMCI.SyntaxPosition = 4
            .Item(2) = TMCI

            TMCI = Nothing
            TMCI.Index = 3 : TMCI.DisplayName = "Continue On Access Denied"
            TMCI.Switch = "/C"
            TMCI.InputControlType = InputControlTypeEnum.CheckBox
            TMCI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            TMCI.SyntaxPosition = 5
            .Item(3) = TMCI

            TMCI = Nothing
            ' The /G, /R, /P and /D text boxes set no ExclusiveList, so no mutual exclusion among
            ' them is declared in this table.
            TMCI.Index = 4 : TMCI.DisplayName = "Grant Access Rights To User"
            TMCI.Switch = "/G"
            TMCI.InputControlType = InputControlTypeEnum.TextBox
            TMCI.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            TMCI.SyntaxPosition = 6
            .Item(4) = TMCI

            TMCI = Nothing
            TMCI.Index = 5 : TMCI.DisplayName = "Revoke Access Rights Of User(s)"
            TMCI.Switch = "/R"
            TMCI.InputControlType = InputControlTypeEnum.TextBox
            TMCI.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            TMCI.SyntaxPosition = 7
            .Item(5) = TMCI

            TMCI = Nothing
            TMCI.Index = 6 : TMCI.DisplayName = "Replace Access Rights Of User(s)"
            TMCI.Switch = "/P"
            TMCI.InputControlType = InputControlTypeEnum.TextBox
            TMCI.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            TMCI.SyntaxPosition = 8
            .Item(6) = TMCI

            TMCI = Nothing
            TMCI.Index = 7 : TMCI.DisplayName = "Deny Access Rights To User(s)"
            TMCI.Switch = "/D"
            TMCI.InputControlType = InputControlTypeEnum.TextBox
            TMCI.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            TMCI.SyntaxPosition = 9
            .Item(7) = TMCI

            Dim HelpMyCommandItem As MyCommandItem : HelpMyCommandItem = Nothing

            ' Help sits at Index 8 and SyntaxPosition 10, in the last slot of the fixed array.
            HelpMyCommandItem.Index = 8 : HelpMyCommandItem.DisplayName = "Help"
            HelpMyCommandItem.Switch = "/?"
            HelpMyCommandItem.ExecuteOnDBLClick = True
            HelpMyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            HelpMyCommandItem.IsHelpItem = True
            HelpMyCommandItem.SyntaxPosition = 10

            .Item(8) = HelpMyCommandItem
        End With
    End Function
End Module
