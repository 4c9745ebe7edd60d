' Builds the option list for connstat.exe as a MyCommandItemCollection with three items: a Sort
' combo box of six column choices, a required Data File text box with a file-open browse dialog,
' and a Help item. The item array has no preallocation. It grows by one slot per item with ReDim
' Preserve, so its length always equals the number of items added so far. A local index i and a
' syntax position counter, seeded from globalNextSyntaxPosition_, both advance before each item is
' filled. Count is set once at the end from the last index.
#Region " Namespaces "

Imports System.Drawing

#End Region

Module Connstat
    ''========================================================================================================================
    Public Function InitializeConnstatData() As MyCommandItemCollection

        ' NTRUI support for connstat.exe in XP AD Support Tools (Last recorded update 03/2002)

        With InitializeConnstatData

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            '-----------------------------------------------------------------------------
            ' Specifics for each MyCommandItem object follow below.
            ' Check MYCOMMANDITEMOBJ.TXT files for a list of all available properties
            ' for this object.
            '-----------------------------------------------------------------------------
            Dim MyCommandItem As MyCommandItem
            ' Starting at -1 lets each item increment i first, so the items land at 0, 1 and 2.
            Dim i As Integer = -1
            ' The global is only read here, and nothing in this function writes it back. For
            ' example, if globalNextSyntaxPosition_ is 7, then Sort, Data File and Help get 8, 9
            ' and 10.
            Dim SyntaxPosition As Integer
            ' Positions continue from the global counter. The first item gets
            ' globalNextSyntaxPosition_ + 1, and each later item gets one more.
            SyntaxPosition = globalNextSyntaxPosition_
            '-----------------------------------------------------------------------------
            MyCommandItem = InitializeMyCommandItem() ' Initialize all command fields for each command
            i += 1
            SyntaxPosition += 1
            With MyCommandItem
                .Index = i
                .DisplayName = "Sort"
                ' The switch ends in '=' and carries no value of its own. Each combo entry below
                ' holds only a bare word such as name or lmt.
                .Switch = "-sort="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                ' Count is set to 6 before the array exists, and the ReDim right after gives slots
                ' 0 to 5. The two stay in agreement only if both numbers are changed together.
                .ComboBoxItems.Count = 6
                ReDim .ComboBoxItems.Item(0 To 5)

                .ComboBoxItems.Item(0).DisplayName = "Sort in ascending order by the Send Delta column."
                .ComboBoxItems.Item(0).Switch = "send"

                .ComboBoxItems.Item(1).DisplayName = "Sort in ascending order by the Server Name column."
                .ComboBoxItems.Item(1).Switch = "name"

                .ComboBoxItems.Item(2).DisplayName = "Sort in ascending order by the Cleanup Delta column."
                .ComboBoxItems.Item(2).Switch = "clean"

                .ComboBoxItems.Item(3).DisplayName = "Sort in ascending order by the LMT (Leading minus Trailing) column."
                .ComboBoxItems.Item(3).Switch = "lmt"

                .ComboBoxItems.Item(4).DisplayName = "Sort in ascending order by the LastJoinTime column."
                .ComboBoxItems.Item(4).Switch = "lastjointime"

                .ComboBoxItems.Item(5).DisplayName = "Sort in ascending order by the Last VVJoin column."
                .ComboBoxItems.Item(5).Switch = "lastvvjoin"

                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ' ReDim Preserve grows the array to i + 1 slots and keeps the items already stored.
            ' For the first item it creates the array with the single slot 0.
            ReDim Preserve InitializeConnstatData.Item(0 To i)
            InitializeConnstatData.Item(i) = MyCommandItem
            '-----------------------------------------------------------------------------
            MyCommandItem = InitializeMyCommandItem() ' Initialize all command fields for each command
            i += 1
            SyntaxPosition += 1
            With MyCommandItem
                .Index = i
                .DisplayName = "Data File"
                ' Data File is the only item here marked required, and it sets no Switch.
                .IsRequired = True
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileOpen
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ' The array grows from one slot to two, and Sort stays at slot 0.
            ReDim Preserve InitializeConnstatData.Item(0 To i)
            InitializeConnstatData.Item(i) = MyCommandItem
            '-----------------------------------------------------------------------------
            Dim HelpItem As MyCommandItem = Nothing
            i += 1
            SyntaxPosition += 1
            With HelpItem
                .Index = i
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve InitializeConnstatData.Item(0 To i)
            ' After this store i is 2, so Count below becomes 3, matching the three slots.
            InitializeConnstatData.Item(i) = HelpItem
            '-----------------------------------------------------------------------------
            .Count = i + 1
        End With ' Struct as function name
    End Function

End Module
