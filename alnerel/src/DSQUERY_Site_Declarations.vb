Option Explicit On
''' <summary>
''' Fills the option list of the DSQUERY Site command. It repeats the common options of the Server
''' list, but without the server filters for forest, domain, site, FSMO role, global catalog and
''' read only.
''' </summary>
Module DSQUERY_Site_Declarations
    ''' <summary>
    ''' parentIndeX_ must address an existing entry whose slot 4 already holds a sub-collection that
    ''' has a slot 5. The Server list sits at slot 4 of that same level.
    ''' </summary>
    Public Function InitializeDSQUERYSite(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection
            ' The list holds 13 options at indices 0 through 12. This number must stay equal to
            ' the length of the array allocated below.
            .Count = 13
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DSQUERY Site"

            ' Bound 12 gives 13 slots, 0 through 12. This line reaches the same collection as the
            ' enclosing With, but through its full path. It replaces any earlier array, so it has
            ' to run before the first .Item(n) assignment.
            ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection.Item = New MyCommandItem(12) {}

            'Launch DSQUERY SITE, "DSQUERY SITE" begins

            Dim MyCommandItemOutputFormat As New MyCommandItem
            ' The Index of each item matches the slot it is stored in, here 0 and .Item(0). Keep
            ' the two in step when inserting or removing an option.
            With MyCommandItemOutputFormat
                .DisplayName = "Output Format"  '                       >>>>>> DSQUERY Site command
                .Switch = "-o"  '                       >>>>>> DSQUERY Site command
                .Index = 0  '                           >>>>>> DSQUERY Site command
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox  '                       >>>>>> DSQUERY Site command
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_  '                       >>>>>> DSQUERY Site command
                ' Syntax positions run from 3 to 15 with no gaps, in slot order. Inserting an
                ' option means renumbering every option after it.
                .SyntaxPosition = 3
                ' Bound 1 gives the two choices counted on the next line. The choice values carry
                ' no dash because "-o" supplies it.
                .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}  '>>>>>> Adding child items to combo >DSQUERY Site output format
                .ComboBoxItems.Count = 2
                .ComboBoxItems.Item(0).DisplayName = "Distinguished Name"
                .ComboBoxItems.Item(0).Switch = "dn"
                .ComboBoxItems.Item(1).DisplayName = "Relative Distinguished Name"
                .ComboBoxItems.Item(1).Switch = "rdn"
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection
                .Item(0) = MyCommandItemOutputFormat  '                       >>>>>> DSQUERY Site command
            End With
            Dim MyCommandItemName As New MyCommandItem
            With MyCommandItemName
                .DisplayName = "Name"  '                       >>>>>> DSQUERY Site command
                .Switch = "-name"  '                       >>>>>> DSQUERY Site command
                .Index = 1  '                           >>>>>> DSQUERY Site command
                .InputControlType = Declarations.InputControlTypeEnum.TextBox  '                       >>>>>> DSQUERY Site command
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_  '                       >>>>>> DSQUERY Site command
                .AutoQuote = True
                .SyntaxPosition = 4
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection
                .Item(1) = MyCommandItemName  '                       >>>>>> DSQUERY Site command
            End With

            Dim MyCommandItemDescription As New MyCommandItem
            With MyCommandItemDescription
                .DisplayName = "Description" '                       >>>>>> DSQUERY Site command 
                .Switch = "-desc" '                       >>>>>> DSQUERY Site command 
                .Index = 2 '                           >>>>>> DSQUERY Site command 
                .InputControlType = Declarations.InputControlTypeEnum.TextBox '                       >>>>>> DSQUERY Site command 
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_ '                       >>>>>> DSQUERY Site command 
                .SyntaxPosition = 5
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection '                       >>>>>> DSQUERY Site command 
                .Item(2) = MyCommandItemDescription
            End With

            Dim MyCommandItemServerName As New MyCommandItem
            With MyCommandItemServerName
                .DisplayName = "Server"  '                       >>>>>> DSQUERY Site command
                .Switch = "-s"  '                       >>>>>> DSQUERY Site command
                .Index = 3  '                           >>>>>> DSQUERY Site command
                ' This list gives -s, -d, -u, -p and -q the same SharedValuesGroupIndex numbers,
                ' 68 through 72, as the Server list does. Change them in both files together.
                .SharedValuesGroupIndex = 68  '                       >>>>>> DSQUERY Site command 
                .InputControlType = Declarations.InputControlTypeEnum.TextBox  '                       >>>>>> DSQUERY Site command
                ' "-d-" names the -d switch between dashes, and the Domain item in the next slot
                ' names "-s-" in return. Keep the two entries symmetric if either switch changes.
                .ExclusiveList = "-d-"  '                       >>>>>> DSQUERY Site command
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_  '                       >>>>>> DSQUERY Site command
                .AutoQuote = True
                .SyntaxPosition = 6
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection
                .Item(3) = MyCommandItemServerName  '                       >>>>>> DSQUERY Site command
            End With

            Dim MyCommandItemDomainName As New MyCommandItem
            With MyCommandItemDomainName
                .DisplayName = "Domain"  '                       >>>>>> DSQUERY Site command
                .Switch = "-d"  '                       >>>>>> DSQUERY Site command
                .SharedValuesGroupIndex = 69 '                       >>>>>> DSQUERY Site command 
                .Index = 4  '                           >>>>>> DSQUERY Site command
                .InputControlType = Declarations.InputControlTypeEnum.TextBox  '                       >>>>>> DSQUERY Site command
                .ExclusiveList = "-s-"  '                       >>>>>> DSQUERY Site command
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_  '                       >>>>>> DSQUERY Site command
                .AutoQuote = True
                .SyntaxPosition = 7
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection
                .Item(4) = MyCommandItemDomainName  '                       >>>>>> DSQUERY Site command
            End With

            Dim MyCommandItemConnectAsUser As New MyCommandItem
            With MyCommandItemConnectAsUser
                .DisplayName = "Connect as User"  '                       >>>>>> DSQUERY Site command
                .Switch = "-u"  '                       >>>>>> DSQUERY Site command
                .Index = 5  '                           >>>>>> DSQUERY Site command
                .SharedValuesGroupIndex = 70  '                       >>>>>> DSQUERY Site command 
                ' In this list, -u opens a browse dialog for users. The Server list's -u item sets
                ' no browse dialog.
                .BrowseDialogType = Declarations.BrowseDialogTypeStruct.Users  '                       >>>>>> DSQUERY Site command
                .InputControlType = Declarations.InputControlTypeEnum.TextBox  '                       >>>>>> DSQUERY Site command
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_  '                       >>>>>> DSQUERY Site command
                .AutoQuote = True
                .SyntaxPosition = 8
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection
                .Item(5) = MyCommandItemConnectAsUser  '                       >>>>>> DSQUERY Site command
            End With

            Dim MyCommandItemPassword As New MyCommandItem
            With MyCommandItemPassword
                .DisplayName = "Password"  '                       >>>>>> DSQUERY Site command
                .Switch = "-p"  '                       >>>>>> DSQUERY Site command
                .Index = 6  '                           >>>>>> DSQUERY Site command
                .SharedValuesGroupIndex = 71  '                       >>>>>> DSQUERY Site command 
                .InputControlType = Declarations.InputControlTypeEnum.TextBox  '                       >>>>>> DSQUERY Site command
                ' This is the only item in the list with IsPassword set.
                .IsPassword = True
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_  '                       >>>>>> DSQUERY Site command
                .AutoQuote = True
                .SyntaxPosition = 9
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection
                .Item(6) = MyCommandItemPassword  '                       >>>>>> DSQUERY Site command
            End With

            Dim MyCommandItemQuietMode As New MyCommandItem
            With MyCommandItemQuietMode
                .DisplayName = "Quiet Mode"  '                       >>>>>> DSQUERY Site command
                .Switch = "-q"  '                       >>>>>> DSQUERY Site command
                .Index = 7  '                           >>>>>> DSQUERY Site command
                ' -q is the only check box here that carries a SharedValuesGroupIndex.
                .SharedValuesGroupIndex = 72  '                       >>>>>> DSQUERY Site command 
                .InputControlType = Declarations.InputControlTypeEnum.CheckBox  '                       >>>>>> DSQUERY Site command
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_  '                       >>>>>> DSQUERY Site command
                .SyntaxPosition = 10
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection
                .Item(7) = MyCommandItemQuietMode  '                       >>>>>> DSQUERY Site command
            End With

            Dim MyCommandItemRecursion As New MyCommandItem
            With MyCommandItemRecursion
                .DisplayName = "Use Recursion/Referrals"  '                       >>>>>> DSQUERY Site command
                .Switch = "-r"  '                       >>>>>> DSQUERY Site command
                .Index = 8  '                           >>>>>> DSQUERY Site command
                .InputControlType = Declarations.InputControlTypeEnum.CheckBox  '                       >>>>>> DSQUERY Site command
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_  '                       >>>>>> DSQUERY Site command
                .SyntaxPosition = 11
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection
                .Item(8) = MyCommandItemRecursion  '                       >>>>>> DSQUERY Site command
            End With

            Dim MyCommandItemUseGlobalCatalog As New MyCommandItem
            With MyCommandItemUseGlobalCatalog
                .DisplayName = "Use Global Catalog"  '                       >>>>>> DSQUERY Site command
                .Switch = "-gc"  '                       >>>>>> DSQUERY Site command
                .Index = 9  '                           >>>>>> DSQUERY Site command
                .InputControlType = Declarations.InputControlTypeEnum.CheckBox  '                       >>>>>> DSQUERY Site command
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_  '                       >>>>>> DSQUERY Site command
                .SyntaxPosition = 12
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection
                .Item(9) = MyCommandItemUseGlobalCatalog  '                       >>>>>> DSQUERY Site command
            End With

            Dim MyCommandItemResultLimit As New MyCommandItem
            With MyCommandItemResultLimit
                .DisplayName = "Result Limit"  '                       >>>>>> DSQUERY Site command
                .Switch = "-limit"  '                       >>>>>> DSQUERY Site command
                .Index = 10  '                           >>>>>> DSQUERY Site command
                .InputControlType = Declarations.InputControlTypeEnum.TextBox  '                       >>>>>> DSQUERY Site command
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_  '                       >>>>>> DSQUERY Site command
                .AutoQuote = True
                .SyntaxPosition = 13
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection
                .Item(10) = MyCommandItemResultLimit  '                       >>>>>> DSQUERY Site command
            End With
            Dim MyCommandItemInputOutput As New MyCommandItem
            With MyCommandItemInputOutput
                .DisplayName = "Input/Output Format"  '                       >>>>>> DSQUERY Site command
                ' The switch is empty because each choice below already holds a complete switch
                ' with its dash, such as "-uci". By contrast, the output format item supplies "-o"
                ' and its choices hold only "dn" or "rdn".
                .Switch = ""  '                       >>>>>> DSQUERY Site command
                .Index = 11  '                           >>>>>> DSQUERY Site command
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox  '                       >>>>>> DSQUERY Site command
                .ForceTextValueColorToSwitchColor = True
                .PermanentBgColor = globalItemGroup_5_BackgroundColoR_  '                       >>>>>> DSQUERY Site command
                .SyntaxPosition = 14
                ' Bound 2 gives three choices, which matches the Count of 3 on the next line.
                .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}  '>>>>>> Adding child items to combo >DSQUERY Site Input/Output format
                .ComboBoxItems.Count = 3 '>>>>>> Adding child items to combo with their count to combo >DSQUERY Site Input/Output format
                .ComboBoxItems.Item(0).DisplayName = "UC" '>>>>>> Adding display to first children combo item >DSQUERY Site Input/Output format
                .ComboBoxItems.Item(0).Switch = "-uc" '>>>>>> Adding switch to first children combo item >DSQUERY Site Input/Output format
                .ComboBoxItems.Item(1).DisplayName = "UCO" '>>>>>> Adding display to 2nd children combo item >DSQUERY Site Input/Output format
                .ComboBoxItems.Item(1).Switch = "-uco" '>>>>>> Adding switch to 2nd children combo item >DSQUERY Site Input/Output format
                .ComboBoxItems.Item(2).DisplayName = "UCI" '>>>>>> Adding display to 3rd children combo item >DSQUERY Site Input/Output format
                .ComboBoxItems.Item(2).Switch = "-uci" '>>>>>> Adding switch to 3rd children combo item >DSQUERY Site Input/Output format
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection
                .Item(11) = MyCommandItemInputOutput  '                       >>>>>> DSQUERY Site command
            End With

            Dim MyCommandItemHelp As New MyCommandItem
            ' The help item sets no InputControlType and takes the help colour instead of a group
            ' colour. It holds the last slot, 12, and the last syntax position, 15.
            With MyCommandItemHelp
                .DisplayName = "Help"  '                       >>>>>> DSQUERY Site command
                .Switch = "/?"  '                       >>>>>> DSQUERY Site command
                .Index = 12  '                           >>>>>> DSQUERY Site command
                .ExecuteOnDBLClick = True  '                       >>>>>> DSQUERY Site command
                .IsHelpItem = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_  '                       >>>>>> DSQUERY Site command
                .SyntaxPosition = 15
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection
                .Item(12) = MyCommandItemHelp  '                       >>>>>> DSQUERY Site command
            End With

            'Launch DSQUERY SITE, "DSQUERY SITE" ends
        End With
    End Function
End Module
