Option Explicit On
''' <summary>
''' Fills the option list of the DSQUERY Server command in the shared command tree. Each option
''' records its slot, switch, control type, colour group and syntax position.
''' </summary>
Module DSQUERY_Server_Declarations
    ''' <summary>
    ''' parentIndeX_ must address an existing entry of ADCommandsVirtualListviewTrEE_. That entry
    ''' must already hold a sub-collection at slot 4, which in turn holds one at its own slot 4.
    ''' Otherwise the path on the next line fails before any option is set.
    ''' </summary>
    Public Function InitializeDSQUERYServer(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Every write in this function walks this same path: slot 4 of the parent, then slot 4
        ' below it, is the Server list. The Site list uses slot 5 at the same depth, so moving
        ' either slot means changing every With block in both files.
        With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection
            ' Count must equal the length of the array allocated below: 19 options at indices 0
            ' through 18. To add an option, raise both this number and the array bound.
            .Count = 19
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 means no option is selected when the list is first shown.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DSQUERY Server"

            ' The number in brackets is the highest index, so (18) gives 19 slots, 0 through 18.
            ' This replaces any earlier array, so calling the function again drops every option
            ' stored before. It has to come before the first .Item(n) assignment below, which
            ' would otherwise write into an array that is not yet allocated.
            .Item = New MyCommandItem(18) {}

            'Launch DSQUERY SERVER, "DSQUERY SERVER" begins

            Dim MyCommandItemOutputFormat As New MyCommandItem
            ' Each option is built in its own local and then stored in the list. The Index set on
            ' it must match the slot it is stored in, here 0 and .Item(0).
            With MyCommandItemOutputFormat
                .DisplayName = "Output Format" '                       >>>>>> DSQUERY Server command 
                .Switch = "-o" '                       >>>>>> DSQUERY Server command 
                .Index = 0 '                           >>>>>> DSQUERY Server command 
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox '                       >>>>>> DSQUERY Server command 
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_ '                       >>>>>> DSQUERY Server command
                ' Syntax positions run from 3 up to 21 with no gaps, in the same order as the
                ' slots. Inserting an option in the middle means renumbering every option after
                ' it.
                .SyntaxPosition = 3 '                       >>>>>> DSQUERY Server command
                ' Bound 1 gives two choices, so the Count on the next line must stay at 2. The
                ' choice values carry no dash because the item's own switch supplies it.
                .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}  '>>>>>> Adding child items to combo >DSQUERY Server output format
                .ComboBoxItems.Count = 2 '>>>>>> Adding child items to combo with their count to combo >DSQUERY Server output format
                .ComboBoxItems.Item(0).DisplayName = "Distinguished Name" '>>>>>> Adding display to first children combo item >DSQUERY Server output format
                .ComboBoxItems.Item(0).Switch = "dn" '>>>>>> Adding switch to first children combo item >DSQUERY Server output format
                .ComboBoxItems.Item(1).DisplayName = "Relative Distinguished Name" '>>>>>> Adding display to 2nd children combo item >DSQUERY Server output format
                .ComboBoxItems.Item(1).Switch = "rdn" '>>>>>> Adding switch to 2nd children combo item >DSQUERY Server output format
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection
                .Item(0) = MyCommandItemOutputFormat '                                              >>>>>> DSQUERY Server command 
            End With
            ' None of the check box items in this list set AutoQuote. It is set on every text box
            ' item and on the output format choice.
            Dim MyCommandItemForestWide As New MyCommandItem
            With MyCommandItemForestWide
                .DisplayName = "Forest Wide" '                       >>>>>> DSQUERY Server command 
                .Switch = "-forest" '                       >>>>>> DSQUERY Server command 
                .Index = 1 '                           >>>>>> DSQUERY Server command 
                .InputControlType = Declarations.InputControlTypeEnum.CheckBox '                       >>>>>> DSQUERY Server command 
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_ '                       >>>>>> DSQUERY Server command 
                .SyntaxPosition = 4
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection '                       >>>>>> DSQUERY Server command 
                .Item(1) = MyCommandItemForestWide
            End With
            ' This list has two items shown as "Domain": this one uses "-domain", and the one in
            ' slot 10 uses "-d". Only the switch and the slot tell them apart.
            Dim MyCommandItemDomain As New MyCommandItem
            With MyCommandItemDomain
                .DisplayName = "Domain" '                       >>>>>> DSQUERY Server command 
                .Switch = "-domain" '                       >>>>>> DSQUERY Server command 
                .Index = 2 '                           >>>>>> DSQUERY Server command 
                .InputControlType = Declarations.InputControlTypeEnum.TextBox '                       >>>>>> DSQUERY Server command 
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_ '                       >>>>>> DSQUERY Server command 
                .AutoQuote = True
                .SyntaxPosition = 5
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection '                       >>>>>> DSQUERY Server command 
                .Item(2) = MyCommandItemDomain
            End With
            Dim MyCommandItemSite As New MyCommandItem
            With MyCommandItemSite
                .DisplayName = "Site" '                       >>>>>> DSQUERY Server command 
                .Switch = "-site" '                       >>>>>> DSQUERY Server command 
                .Index = 3 '                           >>>>>> DSQUERY Server command 
                .InputControlType = Declarations.InputControlTypeEnum.TextBox '                       >>>>>> DSQUERY Server command 
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_ '                       >>>>>> DSQUERY Server command 
                .AutoQuote = True
                .SyntaxPosition = 6
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection '                       >>>>>> DSQUERY Server command 
                .Item(3) = MyCommandItemSite
            End With

            Dim MyCommandItemName As New MyCommandItem
            With MyCommandItemName
                .DisplayName = "Name" '                       >>>>>> DSQUERY Server command 
                .Switch = "-name" '                       >>>>>> DSQUERY Server command 
                .Index = 4 '                           >>>>>> DSQUERY Server command 
                .InputControlType = Declarations.InputControlTypeEnum.TextBox '                       >>>>>> DSQUERY Server command 
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_ '                       >>>>>> DSQUERY Server command 
                .AutoQuote = True
                .SyntaxPosition = 7
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection '                       >>>>>> DSQUERY Server command 
                .Item(4) = MyCommandItemName
            End With

            Dim MyCommandItemDescription As New MyCommandItem
            With MyCommandItemDescription
                .DisplayName = "Description" '                       >>>>>> DSQUERY Server command 
                .Switch = "-desc" '                       >>>>>> DSQUERY Server command 
                .Index = 5 '                           >>>>>> DSQUERY Server command 
                .InputControlType = Declarations.InputControlTypeEnum.TextBox '                       >>>>>> DSQUERY Server command 
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_ '                       >>>>>> DSQUERY Server command 
                .SyntaxPosition = 8
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection '                       >>>>>> DSQUERY Server command 
                .Item(5) = MyCommandItemDescription
            End With

            Dim MyCommandItemHasFSSMO As New MyCommandItem
            With MyCommandItemHasFSSMO
                .DisplayName = "Has FSMO" '                       >>>>>> DSQUERY Server command 
                .Switch = "-hasfsmo" '                       >>>>>> DSQUERY Server command 
                .Index = 6 '                           >>>>>> DSQUERY Server command 
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox '                       >>>>>> DSQUERY Server command 
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_ '                       >>>>>> DSQUERY Server command 
                .SyntaxPosition = 9
                ' Bound 4 gives five role choices at indices 0 through 4, so the Count on the next
                ' line must stay at 5. Unlike the output format choices, this combo does not set
                ' AutoQuote.
                .ComboBoxItems.Item = New MyComboBoxItemStruct(4) {}  '>>>>>> Adding child items to combo >DSQUERY Server has FSSMO
                .ComboBoxItems.Count = 5 '>>>>>> Adding child items to combo with their count to combo >DSQUERY Server has FSSMO
                .ComboBoxItems.Item(0).DisplayName = "Schema Master" '>>>>>> Adding display to first children combo item >DSQUERY Server has FSSMO
                .ComboBoxItems.Item(0).Switch = "schema" '>>>>>> Adding switch to first children combo item >DSQUERY Server has FSSMO
                .ComboBoxItems.Item(1).DisplayName = "Domain Naming Master" '>>>>>> Adding display to 2nd children combo item >DSQUERY Server has FSSMO
                .ComboBoxItems.Item(1).Switch = "name" '>>>>>> Adding switch to 2nd children combo item >DSQUERY Server has FSSMO
                .ComboBoxItems.Item(2).DisplayName = "Infrastructure Master" '>>>>>> Adding display to 3rd children combo item >DSQUERY Server has FSSMO
                .ComboBoxItems.Item(2).Switch = "infr" '>>>>>> Adding switch to 3rd children combo item >DSQUERY Server has FSSMO
                .ComboBoxItems.Item(3).DisplayName = "Primary Domain Controller" '>>>>>> Adding display to 4th children combo item >DSQUERY Server has FSSMO
                .ComboBoxItems.Item(3).Switch = "pdc" '>>>>>> Adding switch to 4th children combo item >DSQUERY Server has FSSMO
                .ComboBoxItems.Item(4).DisplayName = "Relative ID Master" '>>>>>> Adding display to 5th children combo item >DSQUERY Server has FSSMO
                .ComboBoxItems.Item(4).Switch = "rid" '>>>>>> Adding switch to 5th children combo item >DSQUERY Server has FSSMO
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection '                       >>>>>> DSQUERY Server command 
                .Item(6) = MyCommandItemHasFSSMO
            End With

            Dim MyCommandItemIsGC As New MyCommandItem
            With MyCommandItemIsGC
                .DisplayName = "Is Global Catalog Server" '                       >>>>>> DSQUERY Server command 
                .Switch = "-isgc" '                       >>>>>> DSQUERY Server command 
                .Index = 7 '                           >>>>>> DSQUERY Server command 
                .InputControlType = Declarations.InputControlTypeEnum.CheckBox '                       >>>>>> DSQUERY Server command 
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_ '                       >>>>>> DSQUERY Server command 
                .SyntaxPosition = 10
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection '                       >>>>>> DSQUERY Server command 
                .Item(7) = MyCommandItemIsGC
            End With

            Dim MyCommandItemIsReadOnly As New MyCommandItem
            With MyCommandItemIsReadOnly
                .DisplayName = "Is Read Only" '                       >>>>>> DSQUERY Server command 
                .Switch = "-isreadonly" '                       >>>>>> DSQUERY Server command 
                .Index = 8 '                           >>>>>> DSQUERY Server command 
                .InputControlType = Declarations.InputControlTypeEnum.CheckBox '                       >>>>>> DSQUERY Server command 
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_ '                       >>>>>> DSQUERY Server command 
                .SyntaxPosition = 11
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection '                       >>>>>> DSQUERY Server command 
                .Item(8) = MyCommandItemIsReadOnly
            End With

            ' Slots 9 through 13 carry SharedValuesGroupIndex 68 through 72, one number per
            ' switch: -s, -d, -u, -p and -q. The Site list gives these same five switches the same
            ' five numbers, so change them in both files together.
            Dim MyCommandItemServerName As New MyCommandItem
            With MyCommandItemServerName
                .DisplayName = "Server" '                       >>>>>> DSQUERY Server command 
                .Switch = "-s" '                       >>>>>> DSQUERY Server command 
                .Index = 9 '                           >>>>>> DSQUERY Server command 
                .SharedValuesGroupIndex = 68 '                       >>>>>> DSQUERY Server command 
                .InputControlType = Declarations.InputControlTypeEnum.TextBox '                       >>>>>> DSQUERY Server command 
                ' "-d-" names the -d switch between dashes, and the Domain item in slot 10 names
                ' "-s-" in return. If either switch text changes, both lists must change so the
                ' pair stays symmetric.
                .ExclusiveList = "-d-" '                       >>>>>> DSQUERY Server command 
                ' Group 2 colours the connection options -s, -d, -u and -p. Group 1 colours the
                ' query options before them, and group 3 the flags -q, -r and -gc that follow.
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_ '                       >>>>>> DSQUERY Server command 
                .AutoQuote = True
                .SyntaxPosition = 12
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection
                .Item(9) = MyCommandItemServerName '                       >>>>>> DSQUERY Server command 
            End With

            ' Same display name as the item in slot 2, but a different switch. This is the one
            ' that pairs with -s in the exclusive lists.
            Dim MyCommandItemDomainName As New MyCommandItem
            With MyCommandItemDomainName
                .DisplayName = "Domain" '                       >>>>>> DSQUERY Server command 
                .Switch = "-d" '                       >>>>>> DSQUERY Server command 
                .Index = 10 '                           >>>>>> DSQUERY Server command 
                .SharedValuesGroupIndex = 69 '                       >>>>>> DSQUERY Server command 
                .InputControlType = Declarations.InputControlTypeEnum.TextBox '                       >>>>>> DSQUERY Server command 
                .ExclusiveList = "-s-" '                       >>>>>> DSQUERY Server command 
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_ '                       >>>>>> DSQUERY Server command 
                .AutoQuote = True
                .SyntaxPosition = 13
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection
                .Item(10) = MyCommandItemDomainName '                       >>>>>> DSQUERY Server command
            End With

            Dim MyCommandItemConnectAsUser As New MyCommandItem
            With MyCommandItemConnectAsUser
                .DisplayName = "Connect as User" '                       >>>>>> DSQUERY Server command 
                .Switch = "-u" '                       >>>>>> DSQUERY Server command 
                .Index = 11 '                           >>>>>> DSQUERY Server command 
                .SharedValuesGroupIndex = 70 '                       >>>>>> DSQUERY Server command 
                .InputControlType = Declarations.InputControlTypeEnum.TextBox '                       >>>>>> DSQUERY Server command 
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_ '                       >>>>>> DSQUERY Server command 
                .AutoQuote = True
                .SyntaxPosition = 14
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection
                .Item(11) = MyCommandItemConnectAsUser '                       >>>>>> DSQUERY Server command 
            End With

            Dim MyCommandItemPassword As New MyCommandItem
            With MyCommandItemPassword
                .DisplayName = "Password" '                       >>>>>> DSQUERY Server command 
                .Switch = "-p" '                       >>>>>> DSQUERY Server command 
                .Index = 12 '                           >>>>>> DSQUERY Server command 
                .SharedValuesGroupIndex = 71 '                       >>>>>> DSQUERY Server command 
                .InputControlType = Declarations.InputControlTypeEnum.TextBox '                       >>>>>> DSQUERY Server command 
                ' This is the only item in the list with IsPassword set.
                .IsPassword = True
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_ '                       >>>>>> DSQUERY Server command 
                .AutoQuote = True
                .SyntaxPosition = 15
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection
                .Item(12) = MyCommandItemPassword '                       >>>>>> DSQUERY Server command
            End With

            Dim MyCommandItemQuietMode As New MyCommandItem
            With MyCommandItemQuietMode
                .DisplayName = "Quiet Mode" '                       >>>>>> DSQUERY Server command 
                .Switch = "-q" '                       >>>>>> DSQUERY Server command 
                .Index = 13 '                           >>>>>> DSQUERY Server command 
                .SharedValuesGroupIndex = 72 '                       >>>>>> DSQUERY Server command 
                ' -q is the only check box here that carries a SharedValuesGroupIndex.
                .InputControlType = Declarations.InputControlTypeEnum.CheckBox '                       >>>>>> DSQUERY Server command 
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_ '                       >>>>>> DSQUERY Server command 
                .SyntaxPosition = 16
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection
                .Item(13) = MyCommandItemQuietMode '                       >>>>>> DSQUERY Server command
            End With

            Dim MyCommandItemRecursion As New MyCommandItem
            With MyCommandItemRecursion
                .DisplayName = "Use Recursion/Referrals" '                       >>>>>> DSQUERY Server command 
                .Switch = "-r" '                       >>>>>> DSQUERY Server command 
                .Index = 14 '                           >>>>>> DSQUERY Server command 
                .InputControlType = Declarations.InputControlTypeEnum.CheckBox '                       >>>>>> DSQUERY Server command 
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_ '                       >>>>>> DSQUERY Server command 
                .SyntaxPosition = 17
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection
                .Item(14) = MyCommandItemRecursion '                       >>>>>> DSQUERY Server command
            End With

            Dim MyCommandItemUseGlobalCatalog As New MyCommandItem
            With MyCommandItemUseGlobalCatalog
                .DisplayName = "Use Global Catalog" '                       >>>>>> DSQUERY Server command 
                .Switch = "-gc" '                       >>>>>> DSQUERY Server command 
                .Index = 15 '                           >>>>>> DSQUERY Server command 
                .InputControlType = Declarations.InputControlTypeEnum.CheckBox '                       >>>>>> DSQUERY Server command 
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_ '                       >>>>>> DSQUERY Server command 
                .SyntaxPosition = 18
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection
                .Item(15) = MyCommandItemUseGlobalCatalog '                       >>>>>> DSQUERY Server command
            End With

            Dim MyCommandItemResultLimit As New MyCommandItem
            With MyCommandItemResultLimit
                .DisplayName = "Result Limit"  '                       >>>>>> DSQUERY Server command
                .Switch = "-limit"  '                       >>>>>> DSQUERY Server command
                .Index = 16  '                           >>>>>> DSQUERY Server command
                .InputControlType = Declarations.InputControlTypeEnum.TextBox  '                       >>>>>> DSQUERY Server command
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_  '                       >>>>>> DSQUERY Server command
                .AutoQuote = True
                .SyntaxPosition = 19
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection
                .Item(16) = MyCommandItemResultLimit  '                       >>>>>> DSQUERY Server command
            End With
            Dim MyCommandItemInputOutput As New MyCommandItem
            With MyCommandItemInputOutput
                .DisplayName = "Input/Output Format"  '                       >>>>>> DSQUERY Server command
                ' The switch is empty because each choice below already holds a complete switch
                ' with its dash, such as "-uco". This is the reverse of the output format item,
                ' where "-o" supplies the switch and the choices hold only the value, such as
                ' "dn".
                .Switch = ""  '                       >>>>>> DSQUERY Server command
                .Index = 17  '                           >>>>>> DSQUERY Server command
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox  '                       >>>>>> DSQUERY Server command
                ' The chosen value is itself a complete switch, so it takes the switch colour. No
                ' other item in the list sets this.
                .ForceTextValueColorToSwitchColor = True
                .PermanentBgColor = globalItemGroup_5_BackgroundColoR_  '                       >>>>>> DSQUERY Server command
                .SyntaxPosition = 20
                ' Bound 2 gives three choices, which matches the Count of 3 on the next line.
                .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}  '>>>>>> Adding child items to combo >DSQUERY server Input/Output format
                .ComboBoxItems.Count = 3 '>>>>>> Adding child items to combo with their count to combo >DSQUERY server Input/Output format
                .ComboBoxItems.Item(0).DisplayName = "UC" '>>>>>> Adding display to first children combo item >DSQUERY server Input/Output format
                .ComboBoxItems.Item(0).Switch = "-uc" '>>>>>> Adding switch to first children combo item >DSQUERY server Input/Output format
                .ComboBoxItems.Item(1).DisplayName = "UCO" '>>>>>> Adding display to 2nd children combo item >DSQUERY server Input/Output format
                .ComboBoxItems.Item(1).Switch = "-uco" '>>>>>> Adding switch to 2nd children combo item >DSQUERY server Input/Output format
                .ComboBoxItems.Item(2).DisplayName = "UCI" '>>>>>> Adding display to 3rd children combo item >DSQUERY server Input/Output format
                .ComboBoxItems.Item(2).Switch = "-uci" '>>>>>> Adding switch to 3rd children combo item >DSQUERY server Input/Output format
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection
                .Item(17) = MyCommandItemInputOutput  '                       >>>>>> DSQUERY Server command
            End With

            Dim MyCommandItemHelp As New MyCommandItem
            ' The help item sets no InputControlType. It is marked to run on double click and
            ' takes the help colour instead of a group colour.
            With MyCommandItemHelp
                .DisplayName = "Help"  '                       >>>>>> DSQUERY Server command
                .Switch = "/?"  '                       >>>>>> DSQUERY Server command
                .Index = 18  '                           >>>>>> DSQUERY Server command
                .ExecuteOnDBLClick = True  '                       >>>>>> DSQUERY Server command
                .IsHelpItem = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_  '                       >>>>>> DSQUERY Server command
                .SyntaxPosition = 21
            End With
            With ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection
                ' Slot 18 is the last of the 19 allocated. Any further option needs the array
                ' bound and Count raised first.
                .Item(18) = MyCommandItemHelp  '                       >>>>>> DSQUERY Server command
            End With

            'Launch DSQUERY SERVER, "DSQUERY SERVER" ends
        End With
    End Function
End Module
