' Builds the one-level option list for the change logon command: one required operation field
' whose drop-down offers five operation switches, followed by a help entry. It takes one slot on
' the shared globalNextSyntaxPosition_ counter and numbers its two items in a local copy, so the
' global counter ends only one higher than on entry.
Option Strict On
Option Explicit On
Option Compare Binary

Module Change_Logon
    Friend Function InitializeChangeLogonData() As MyCommandItemCollection
        InitializeChangeLogonData = New MyCommandItemCollection
        Dim element As Integer
        With InitializeChangeLogonData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            'Initialize every element
            Dim item As New MyCommandItem
            element = -1
            ' Only the global counter moves here, and the local copy then runs ahead of it. With
            ' the counter at 7 on entry, the operation field gets position 9, help gets 10, and
            ' the counter is left at 8.
            globalNextSyntaxPosition_ += 1
            Dim myCurrentSyntaxPosit As Integer = globalNextSyntaxPosition_
            'Operation 
            item = InitializeMyCommandItem()
            element += 1
            myCurrentSyntaxPosit += 1
            With item
                .Index = element
                .DisplayName = "operation"
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .IsRequired = True
                .ForceTextValueColorToSwitchColor = True
                ' This call runs once before any entry is added, and its result is dropped. Each
                ' SetComboBoxData call below then takes its index argument from a fresh call, made
                ' in the order the lines appear.
                IncrementComboIndex(True, True)
                SetComboBoxData(item.ComboBoxItems, "Display the current logon status", "/query", IncrementComboIndex(False, False))
                SetComboBoxData(item.ComboBoxItems, "Enables logons from client sessions, but not from the console", "/enable", IncrementComboIndex(False, False))
                SetComboBoxData(item.ComboBoxItems, "Disable subsequent logons from client sessions, but not from the console", "/disable", IncrementComboIndex(False, False))
                SetComboBoxData(item.ComboBoxItems, "Disable new sessions; allow reconnections to existing sessions", "/drain", IncrementComboIndex(False, False))
                SetComboBoxData(item.ComboBoxItems, "Disable new sessions until restart; allow reconnections to existing sessions", "/drainuntilrestart", IncrementComboIndex(False, False))
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = myCurrentSyntaxPosit
            End With
            ' element starts at -1 and is raised before each add, so it always equals the new
            ' upper bound, and ReDim Preserve grows the array by one while keeping earlier items.
            ReDim Preserve .Item(element)
            .Item(element) = item

            Dim helpItem As New MyCommandItem 'help item
            'initialize new item
            helpItem = New MyCommandItem
            element += 1
            myCurrentSyntaxPosit += 1
            With helpItem
                .Index = element
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = myCurrentSyntaxPosit
            End With
            'add help item
            ReDim Preserve .Item(element)
            .Item(element) = helpItem

            ' element is the last zero-based index, so two items give Count 2.
            .Count = element + 1
        End With
    End Function
End Module
