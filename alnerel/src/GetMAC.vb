''' <summary>
''' Builds the fixed eight-item option list for GetMAC. The options are remote system credentials
''' (system, user and password), output shaping options (format, no header and verbose), redirection
''' to a file, and help. Each item's SyntaxPosition is its index plus 2, and the three background
''' color groups separate these sets of options.
''' </summary>
Module GetMAC

    Function InitializeGetMACData() As MyCommandItemCollection
        InitializeGetMACData.Count = 8
        ' Count 8 sets the array bound to 7, and each index from 0 to 7 is assigned once below.
        ' Adding an option means raising Count and shifting the later SyntaxPositions.
        ReDim InitializeGetMACData.Item(InitializeGetMACData.Count - 1)
        InitializeGetMACData.ExtractDataOfSelectedItemOnly = False
        InitializeGetMACData.IsEndOfBranch = True
        InitializeGetMACData.CurrentlySelectedItemIndex = -1
        InitializeGetMACData.ParentName = "GetMAC"

        Dim ShutdownItem As MyCommandItem
        With ShutdownItem
            .Index = 0
            .DisplayName = "Remote System"
            .Switch = "/S"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 2


        End With
        InitializeGetMACData.Item(0) = ShutdownItem

        Dim UserItem As MyCommandItem
        With UserItem
            .Index = 1
            .DisplayName = "User"
            .Switch = "/U"
            .InputControlType = InputControlTypeEnum.TextBox
            ' The Users browse dialog lets the user pick the account value instead of typing it.
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 3

        End With
        InitializeGetMACData.Item(1) = UserItem


        Dim PasswordItem As MyCommandItem
        With PasswordItem
            .Index = 2
            .DisplayName = "Password"
            .Switch = "/P"
            .InputControlType = InputControlTypeEnum.TextBox
            ' IsPassword marks this value as a password.
            .IsPassword = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4


        End With
        InitializeGetMACData.Item(2) = PasswordItem


        Dim OutFormatItem As MyCommandItem
        With OutFormatItem
            .Index = 3
            .DisplayName = "Output Format"
            .Switch = "/FO"
            ' TextAndComboBox pairs free text with the preset formats. Each preset maps a friendly
            ' name to the literal value passed after /FO, for example "List" to LIST.
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .ComboBoxItems.Count = 3
            ' In this item, the combo Count is set before the ReDim and the bound is derived from
            ' it, so three presets give slots 0 to 2.
            ReDim .ComboBoxItems.Item(.ComboBoxItems.Count - 1)
            .ComboBoxItems.Item(0).DisplayName = "Table"
            .ComboBoxItems.Item(0).Switch = "TABLE"
            .ComboBoxItems.Item(1).DisplayName = "List"
            .ComboBoxItems.Item(1).Switch = "LIST"
            .ComboBoxItems.Item(2).DisplayName = "CSV"
            .ComboBoxItems.Item(2).Switch = "CSV"
            ' Group 2 covers the output options at indices 3 to 5, set apart in color from the
            ' connection options in group 1.
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 5


        End With
        InitializeGetMACData.Item(3) = OutFormatItem

        '/NH
        Dim NoColHeaderItem As MyCommandItem
        With NoColHeaderItem
            .Index = 4
            .DisplayName = "No ColumnHeader"
            .Switch = "/NH"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 6


        End With
        InitializeGetMACData.Item(4) = NoColHeaderItem

        '/V
        Dim VerboseItem As MyCommandItem
        With VerboseItem
            .Index = 5
            .DisplayName = "Verbose Output"
            .Switch = "/V"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 7


        End With
        InitializeGetMACData.Item(5) = VerboseItem


        '>
        Dim OutputToFileItem As MyCommandItem
        With OutputToFileItem
            .Index = 6
            .DisplayName = "Output To File"
            ' The ">" switch is the shell's output redirection, so the value that follows is the
            ' target file, not an argument to GetMAC.
            .Switch = ">"
            .InputControlType = InputControlTypeEnum.TextBox
            .BrowseDialogType = BrowseDialogTypeStruct.FileSave
            ' AutoQuote keeps a saved file path with spaces intact as a single redirection target.
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 8

        End With
        InitializeGetMACData.Item(6) = OutputToFileItem


        Dim HelpItem As MyCommandItem
        With HelpItem
            .Index = 7
            .DisplayName = "Help"
            .Switch = "/?"

            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' SyntaxPosition 9 makes help the last of the positions, which run from 2 to 9.
            .SyntaxPosition = 9


        End With
        InitializeGetMACData.Item(7) = HelpItem
    End Function

End Module
