''' <summary>
''' Builds, on the first call only, the option list for the Systeminfo tool: a remote-system, user
''' and password group, an output-format combo box with a no-header check box, an output-to-file
''' redirect and a help entry. The two Static locals keep the built collection and a flag across
''' calls, so later calls return the stored collection without rebuilding it. Entries carry
''' SyntaxPosition 2 to 8, in slot order. Position 1 is left to the tool's own entry in the
''' top-level tool list, which uses position 1.
''' </summary>
Module SystemInfo
    Public Function InitializeSystemInfoData() As MyCommandItemCollection
        ' Static locals live for the whole run and are shared by every call. The cache stays unset
        ' until the first call fills it.
        Static SystemInfoDataCache_ As MyCommandItemCollection
        Static AlreadyInitialized_ As Boolean = False
        ' Only the first call takes this branch. Later calls skip straight to returning the cache.
        If AlreadyInitialized_ = False Then
            Dim SystemInfoData_ As MyCommandItemCollection : SystemInfoData_ = Nothing
            With SystemInfoData_
                ' Count 7 must agree with the upper bound 6 on the next line, which gives slots 0
                ' to 6. Adding an entry means raising both and giving it the next Index and slot.
                .Count = 7
                ReDim .Item(6)
                .ExtractDataOfSelectedItemOnly = False
                .IsEndOfBranch = True
                ' -1 matches no slot, so no option starts selected.
                .CurrentlySelectedItemIndex = -1
                .ParentName = "SystemInfo"

                '==============================GROUP 1
                Dim MyCommandItemSystemInfo_1 As MyCommandItem : MyCommandItemSystemInfo_1 = Nothing
                With MyCommandItemSystemInfo_1
                    .Index = 0
                    .DisplayName = "Remote System"
                    ' Entries 0 to 2 share the group 1 background colour, which groups the
                    ' remote-connection switches /S, /U and /P together.
                    .Switch = "/S"
                    .InputControlType = alnerel.InputControlTypeEnum.TextBox
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                    ' Positions run 2 through 8 in the same order as the slots, so the built line
                    ' follows the list order after the command itself.
                    .SyntaxPosition = 2
                End With
                .Item(0) = MyCommandItemSystemInfo_1

                Dim MyCommandItemSystemInfo_4_user As MyCommandItem : MyCommandItemSystemInfo_4_user = Nothing
                With MyCommandItemSystemInfo_4_user
                    .Index = 1
                    .DisplayName = "User"
                    .Switch = "/U"
                    .InputControlType = alnerel.InputControlTypeEnum.TextBox
                    .BrowseDialogType = alnerel.Declarations.BrowseDialogTypeStruct.Users
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                    .SyntaxPosition = 3
                End With
                .Item(1) = MyCommandItemSystemInfo_4_user

                Dim MyCommandItemSystemInfo_5_password As MyCommandItem : MyCommandItemSystemInfo_5_password = Nothing
                With MyCommandItemSystemInfo_5_password
                    .Index = 2
                    .DisplayName = "Password"
                    .Switch = "/P"
                    .InputControlType = alnerel.InputControlTypeEnum.TextBox
                    .IsPassword = True
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                    .SyntaxPosition = 4
                End With
                .Item(2) = MyCommandItemSystemInfo_5_password

                '==============================GROUP 2
                Dim MyCommandItemSystemInfo_2 As MyCommandItem : MyCommandItemSystemInfo_2 = Nothing
                With MyCommandItemSystemInfo_2
                    .Index = 3
                    .DisplayName = "Output Format"
                    .Switch = "/FO"
                    .InputControlType = alnerel.InputControlTypeEnum.ComboBox
                    ' The choice list follows the outer pattern: Count 3 with upper bound 2. Each
                    ' choice pairs a label with its Switch value, for example the label CSV with
                    ' the value csv.
                    .ComboBoxItems.Count = 3
                    ReDim .ComboBoxItems.Item(2)
                    .ComboBoxItems.Item(0).DisplayName = "Table" : .ComboBoxItems.Item(0).Switch = "table"
                    .ComboBoxItems.Item(1).DisplayName = "List" : .ComboBoxItems.Item(1).Switch = "list"
                    .ComboBoxItems.Item(2).DisplayName = "CSV" : .ComboBoxItems.Item(2).Switch = "csv"
                    .PermanentBgColor = globalItemGroup_2_backgroundcolor_

                    .SyntaxPosition = 5
                End With
                .Item(3) = MyCommandItemSystemInfo_2

                Dim MyCommandItemSystemInfo_6_no_col_header As MyCommandItem : MyCommandItemSystemInfo_6_no_col_header = Nothing
                With MyCommandItemSystemInfo_6_no_col_header
                    .Index = 4
                    .DisplayName = "No Column Header"
                    .Switch = "/NH"
                    .InputControlType = alnerel.InputControlTypeEnum.CheckBox
                    .PermanentBgColor = globalItemGroup_2_backgroundcolor_

                    .SyntaxPosition = 6
                End With
                .Item(4) = MyCommandItemSystemInfo_6_no_col_header

                '===========================Output_TO_FILE
                Dim MyCommandItemSystemInfo_6_output_to_file As MyCommandItem : MyCommandItemSystemInfo_6_output_to_file = Nothing
                With MyCommandItemSystemInfo_6_output_to_file
                    .Index = 5
                    .DisplayName = "OutputToFile"
                    ' The switch here is the shell redirect sign rather than an option, so the
                    ' file name entered in this text box follows > at position 7, near the end of
                    ' the line.
                    .Switch = ">"
                    .InputControlType = alnerel.InputControlTypeEnum.TextBox
                    .BrowseDialogType = alnerel.Declarations.BrowseDialogTypeStruct.FileSave
                    .AutoQuote = True

                    ' Takes the group 3 colour from Declarations and is the only entry in that
                    ' group.
                    .PermanentBgColor = alnerel.Declarations.globalItemGroup_3_BackgroundColoR_

                    .SyntaxPosition = 7
                End With
                .Item(5) = MyCommandItemSystemInfo_6_output_to_file

                '----------------------------------------------help
                Dim MyCommandItem_Previous_Help As MyCommandItem : MyCommandItem_Previous_Help = Nothing
                With MyCommandItem_Previous_Help
                    .Index = 6
                    .DisplayName = "Help"
                    .Switch = "/?"
                    ' Help has no InputControlType. ExecuteOnDBLClick and IsHelpItem set it apart
                    ' from the option entries, and position 8 keeps it last.
                    .ExecuteOnDBLClick = True
                    .PermanentBgColor = alnerel.Declarations.globalHelpItemBackgroundColoR_
                    .IsHelpItem = True

                    .SyntaxPosition = 8
                End With
                .Item(6) = MyCommandItem_Previous_Help
            End With

            ' The flag and the cache are both set inside this one branch, so any later call finds
            ' the finished collection.
            AlreadyInitialized_ = True
            SystemInfoDataCache_ = SystemInfoData_
        End If
        ' Every call, first or later, returns the cached collection.
        InitializeSystemInfoData = SystemInfoDataCache_
    End Function
End Module
