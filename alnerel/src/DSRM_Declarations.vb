''' <summary>
''' Fills a shared command tree with the twelve argument rows for a DSRM command. Entry parentIndeX_
''' of ADCommandsVirtualListviewTrEE_, at its sub-command 5, gets a new MyCommandItem array, and
''' each row is built in a With block and stored at the slot equal to its Index. Every row has a
''' display name, usually a switch, an edit control, a colour group and a SyntaxPosition that orders
''' it in the command. Server and Domain name each other in ExclusiveList, and the connection rows
''' join SharedValuesGroupIndex groups. The rows are written straight into the tree, so sub-command
''' 5 must already exist before the call.
''' </summary>
Module DSRM_Declarations
#Region "Public Declarations"

    ''' <summary>
    ''' parentIndeX_ selects the top-level tree entry, and that entry's sub-command collection must
    ''' already have an item at position 5, because every statement below reaches the target through
    ''' Item(5).
    ''' </summary>
    Public Function InitializeDSRMData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        Dim tmpADCommandsCollection As MyCommandItemCollection
        ' Count is set to 12 before the array is allocated and must match the 12 slots, 0 to 11,
        ' that are filled one row each below.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(5).SubCommandsCollection.Count = 12
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(5).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(5).SubCommandsCollection.IsEndOfBranch = True
        ' The selected index starts at -1, which is outside the valid slots 0 to 11, so no row is
        ' picked at first.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(5).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(5).SubCommandsCollection.ParentName = "DSRM"

        ' New MyCommandItem(11) {} replaces any earlier array with 12 empty slots, so a repeated
        ' call throws away the previous rows instead of adding to them.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(5).SubCommandsCollection.Item = New MyCommandItem(11) {}


        'Object DN(s)
        Dim objectDNTextBoxCommandItem As New MyCommandItem()
        ' Object DN(s) has no Switch, so its value is placed only by SyntaxPosition 3. It is the
        ' only row here marked IsRequired, and AutoQuote is set on every text-box row in this
        ' list.
        With objectDNTextBoxCommandItem
            .DisplayName = "Object DN(s)"
            .Index = 0
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 3
            .IsRequired = True
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(5).SubCommandsCollection.Item(0) = objectDNTextBoxCommandItem

        'No Prompt
        Dim noPromptCheckBoxCommandItem As New MyCommandItem()
        ' No Prompt, Subtree and Exclude are check boxes with a switch and no value text, share
        ' colour group 2, and take the consecutive positions 4 to 6.
        With noPromptCheckBoxCommandItem
            .DisplayName = "No Prompt"
            .Switch = "-noprompt"
            .Index = 1
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 4
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(5).SubCommandsCollection.Item(1) = noPromptCheckBoxCommandItem

        'Subtree
        Dim subtreeCheckBoxItem As New MyCommandItem()
        With subtreeCheckBoxItem
            .DisplayName = "Subtree"
            .Switch = "-subtree"
            .Index = 2
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 5
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(5).SubCommandsCollection.Item(2) = subtreeCheckBoxItem

        'Exclude
        Dim excludeCheckBoxItem As New MyCommandItem()
        With excludeCheckBoxItem
            .DisplayName = "Exclude"
            .Switch = "-exclude"
            .Index = 3
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 6
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(5).SubCommandsCollection.Item(3) = excludeCheckBoxItem

        'Server
        Dim serverTextBoxCommandItem As New MyCommandItem()
        With serverTextBoxCommandItem
            .DisplayName = "Server"
            .Switch = "-s"
            .Index = 4
            ' SharedValuesGroupIndex links this row to the ServerNamE group. Domain, Connect as
            ' User, Password and Quiet Mode each use a different group of
            ' SharedValuesGroupsStruct.
            .SharedValuesGroupIndex = SharedValuesGroupsStruct.ServerNamE
            .InputControlType = InputControlTypeEnum.TextBox
            ' ExclusiveList holds switches, each followed by a dash. Server lists -d and Domain
            ' lists -s, so the pair point at each other. No row uses SyntaxPosition 7, so the
            ' connection rows start at 8.
            .ExclusiveList = "-d-"
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 8
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(5).SubCommandsCollection.Item(4) = serverTextBoxCommandItem

        'Domain
        Dim domainTextBoxCommandItem As New MyCommandItem()
        With domainTextBoxCommandItem
            .DisplayName = "Domain"
            .Switch = "-d"
            .Index = 5
            .SharedValuesGroupIndex = SharedValuesGroupsStruct.DomaiN
            .InputControlType = InputControlTypeEnum.TextBox
            .ExclusiveList = "-s-"
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 9
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(5).SubCommandsCollection.Item(5) = domainTextBoxCommandItem

        'Account
        Dim acountTextBoxCommandItem As New MyCommandItem()
        With acountTextBoxCommandItem
            .DisplayName = "Connect as User"
            .Switch = "-u"
            .Index = 6
            .SharedValuesGroupIndex = SharedValuesGroupsStruct.UseR
            ' Connect as User is the only row given a BrowseDialogType, set to the Users browser.
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 10
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(5).SubCommandsCollection.Item(6) = acountTextBoxCommandItem

        'Password
        Dim passwordTextBoxCommandItem As New MyCommandItem()
        With passwordTextBoxCommandItem
            .DisplayName = "Password"
            .Switch = "-p"
            .Index = 7
            .SharedValuesGroupIndex = SharedValuesGroupsStruct.PasswordS
            .InputControlType = InputControlTypeEnum.TextBox
            ' IsPassword is set only on this row, which otherwise matches the other connection
            ' rows: auto-quoted, shared values group, colour group 4.
            .IsPassword = True
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 11
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(5).SubCommandsCollection.Item(7) = passwordTextBoxCommandItem

        'Continuous Mode
        Dim subtreeCheckBoxCommandItem As New MyCommandItem()
        With subtreeCheckBoxCommandItem
            .DisplayName = "Continuous Mode"
            .Switch = "-c"
            .Index = 8
            .InputControlType = InputControlTypeEnum.CheckBox
            ' Continuous Mode, Quiet Mode and the format row make up colour group 5 at positions
            ' 12 to 14.
            .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
            .SyntaxPosition = 12
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(5).SubCommandsCollection.Item(8) = subtreeCheckBoxCommandItem

        'Quiet Mode
        Dim quiteModeCheckBoxCommandItem As New MyCommandItem()
        With quiteModeCheckBoxCommandItem
            .DisplayName = "Quiet Mode"
            .Switch = "-q"
            .Index = 9
            .SharedValuesGroupIndex = SharedValuesGroupsStruct.Quiet
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
            .SyntaxPosition = 13
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(5).SubCommandsCollection.Item(9) = quiteModeCheckBoxCommandItem

        'Input/Output Format
        Dim uppercaseLogComboBoxCommandItem As New MyCommandItem()
        With uppercaseLogComboBoxCommandItem
            .DisplayName = "Input/Output Format"
            ' The row's own Switch is left empty because each combo entry has its own switch (-uc,
            ' -uco, -uci). ForceTextValueColorToSwitchColor draws the chosen value in the switch
            ' colour.
            .Switch = ""
            .Index = 10
            .InputControlType = InputControlTypeEnum.ComboBox
            .ForceTextValueColorToSwitchColor = True
            .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
            .SyntaxPosition = 14
            ' ReDim of Item(2) creates three slots, 0 to 2, which match Count = 3 and the three
            ' entries filled below.
            ReDim .ComboBoxItems.Item(2)
            .ComboBoxItems.Count = 3
            .ComboBoxItems.Item(0).DisplayName = "UC"
            .ComboBoxItems.Item(0).Switch = "-uc"
            .ComboBoxItems.Item(1).DisplayName = "UCO"
            .ComboBoxItems.Item(1).Switch = "-uco"
            .ComboBoxItems.Item(2).DisplayName = "UCI"
            .ComboBoxItems.Item(2).Switch = "-uci"
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(5).SubCommandsCollection.Item(10) = uppercaseLogComboBoxCommandItem

        'Help 
        Dim helpCheckBoxCommandItem As New MyCommandItem()
        ' Help sets no InputControlType. It is flagged IsHelpItem with /? and ExecuteOnDBLClick,
        ' and takes the last position, 15.
        With helpCheckBoxCommandItem
            .DisplayName = "Help"
            .Switch = "/?"
            .Index = 11
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .SyntaxPosition = 15
        End With
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(5).SubCommandsCollection.Item(11) = helpCheckBoxCommandItem

        Return tmpADCommandsCollection

    End Function



#End Region

End Module
