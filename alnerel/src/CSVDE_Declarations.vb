' Fills one node of the shared ADCommandsVirtualListviewTrEE_ tree with the option layout for
' CSVDE. The node gets two child entries, Export and Import. Each child holds a leaf list of
' options, and every option pairs a display name with a command-line switch, an input control
' type, a background colour and a SyntaxPosition. All writes go in place through the module-level
' tree at the caller's parentIndeX_, so that node and its SubCommandsCollection must exist before
' the call. Every array here is allocated first and then given a Count equal to its element count,
' and each item's Index is set to its own array slot.
Option Strict On
Option Explicit On


''' <summary>
''' The module keeps no state of its own. Its one function writes only into
''' ADCommandsVirtualListviewTrEE_ and reads the global colour values that the items are painted
''' with.
''' </summary>
Module CSVDE_Declarations
#Region "GUI Data Declarations"

    Public Function InitializeCSVEDData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' New MyCommandItem(1) {} declares upper bound 1, which means two elements: slot 0 for
        ' Export and slot 1 for Import. The Count on the next line must keep matching the real
        ' element count. Adding a third top-level entry therefore means changing both the bound to
        ' (2) and Count to 3.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item = New MyCommandItem(1) {}
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Count = 2
        ' -1 lies outside the valid index range 0 to Count-1, so it cannot name an item; the list
        ' starts with nothing selected. Both leaf lists below get the same -1 start.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' This flag is assigned only on the top-level collection of two entries. Neither the
        ' Export nor the Import leaf list sets it.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True


        ' The Export entry has an empty Switch, while Import at slot 1 uses "-i". Both top-level
        ' entries have SyntaxPosition 2, and every option inside either branch has a position of 3
        ' or higher, so the branch entry always ranks ahead of its own options.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).Index = 0
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).DisplayName = "Export"
        ' Only the two top-level entries use the default foreground and background colours. Leaf
        ' options instead get one of the numbered group background colours or the help colour.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).PermanentBgColor = globaldefaultItemBackgroundColoR_
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).PermanentFgColor = globaldefaultItemForegroundColoR_
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).Switch = ""
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SyntaxPosition = 2


        ' ReDim without Preserve allocates a new 21-element array (upper bound 20), so every leaf
        ' starts with its type's default field values. Count is set to 21 on the next line to
        ' match. To add an option, raise the bound and Count together, set Index to the new slot,
        ' and give it a SyntaxPosition that is not already used in this list.
        ReDim ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(20)
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 21
        ' IsEndOfBranch and ParentName "CSVDE" mark this collection as a leaf list belonging to
        ' CSVDE. The Import list below sets the same two values the same way.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "CSVDE"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' Throughout the Export list, SyntaxPosition equals Index plus 3. For example, Item(5)
        ' Port Number gets 8 and Item(20) Help gets 23, so positions 3 to 23 are each used exactly
        ' once and run in display order.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).Index = 0
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).DisplayName = "Export File"
        ' AutoQuote is set on the text-box items that carry paths, names, filters, attribute lists
        ' and credentials. The check-box items (Verbose, Unicode Format and the others) never set
        ' it.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).AutoQuote = True
        ' FileSave pairs with a filter string in the "description|pattern" form that .NET file
        ' dialogs expect; here the pattern is *.csv. The Import file item uses the same filter but
        ' with FileOpen instead.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).BrowseDialogType = BrowseDialogTypeStruct.FileSave
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).FileFilterString = "Comma-separated value files(*.csv)|*.csv"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).Switch = "-f"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SyntaxPosition = 3
        ' In each branch, only the file item sets IsRequired.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).IsRequired = True
        ' In the Export list, only the file item uses the group 1 colour. In the Import list, the
        ' file item and Replace String share it.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_


        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).Index = 1
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).InputControlType = InputControlTypeEnum.TextBox
        ' Server Name ("-s") has SyntaxPosition 4 in both branches. Verbose (5), Replace String
        ' (6), Log Path (7), Port Number (8) and Unicode Format (9) likewise keep the same switch
        ' and position in Export and Import.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).DisplayName = "Server Name"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).Switch = "-s"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SyntaxPosition = 4
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).PermanentBgColor = globalItemGroup_2_BackgroundColoR_

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).Index = 2
        ' Verbose is a check box with switch "-v". Like the other check boxes, it sets neither
        ' AutoQuote nor a browse dialog.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).InputControlType = InputControlTypeEnum.CheckBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).DisplayName = "Verbose"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).Switch = "-v"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SyntaxPosition = 5
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).Index = 3
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).InputControlType = InputControlTypeEnum.TextBox
        ' In this branch Replace String ("-c") uses the group 3 colour. In the Import branch, the
        ' same option at Item(1) uses group 1.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).DisplayName = "Replace String"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).Switch = "-c"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SyntaxPosition = 6
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).Index = 4
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).DisplayName = "Log Path"
        ' Log Path uses the Folder browse dialog and sets no FileFilterString, unlike the two file
        ' items, which browse for a .csv file.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).BrowseDialogType = BrowseDialogTypeStruct.Folder
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).Switch = "-j"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SyntaxPosition = 7
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).Index = 5
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).InputControlType = InputControlTypeEnum.TextBox
        ' Port Number is a plain text box with AutoQuote. Nothing in this setup limits its input
        ' to digits.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).DisplayName = "Port Number"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).Switch = "-t"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SyntaxPosition = 8
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6).Index = 6
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6).InputControlType = InputControlTypeEnum.CheckBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6).DisplayName = "Unicode Format"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6).Switch = "-u"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6).SyntaxPosition = 9
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6).PermanentBgColor = globalItemGroup_3_BackgroundColoR_


        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(7).Index = 7
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(7).InputControlType = InputControlTypeEnum.TextBox
        ' Items 7 to 11 (Root DN, LDAP Filter, Search Scope and the two attribute lists) share the
        ' group 4 colour. From here on, the Export positions (10 and up) no longer match the
        ' Import positions.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(7).DisplayName = "Root DN"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(7).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(7).Switch = "-d"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(7).SyntaxPosition = 10
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(7).PermanentBgColor = globalItemGroup_4_BackgroundColoR_


        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(8).Index = 8
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(8).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(8).DisplayName = "LDAP Filter"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(8).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(8).Switch = "-r"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(8).SyntaxPosition = 11
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(8).PermanentBgColor = globalItemGroup_4_BackgroundColoR_

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9).Index = 9
        ' Search Scope is the only ComboBox in either branch. Its switch is "-p", and its
        ' selectable values come from the ComboBoxItems array filled just below.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9).InputControlType = InputControlTypeEnum.ComboBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9).DisplayName = "Search Scope"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9).ExclusiveList = ""
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9).Switch = "-p"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9).SyntaxPosition = 12
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9).PermanentBgColor = globalItemGroup_4_BackgroundColoR_

        ' ReDim with upper bound 2 gives three combo entries, and Count 3 matches. Each entry
        ' pairs a shown DisplayName with a lowercase Switch text; for example, the "OneLevel"
        ' entry carries "onelevel". A fourth scope would need bound (3) and Count 4.
        ReDim ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9).ComboBoxItems.Item(2)
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9).ComboBoxItems.Count = 3
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9).ComboBoxItems.Item(0).DisplayName = "Base"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9).ComboBoxItems.Item(0).Switch = "base"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9).ComboBoxItems.Item(1).DisplayName = "OneLevel"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9).ComboBoxItems.Item(1).Switch = "onelevel"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9).ComboBoxItems.Item(2).DisplayName = "SubTree"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9).ComboBoxItems.Item(2).Switch = "subtree"

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10).Index = 10
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10).InputControlType = InputControlTypeEnum.TextBox
        ' The two attribute items use "-l" to get attributes and "-o" to omit them. Both are
        ' quoted text boxes at positions 13 and 14.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10).DisplayName = "LDAP Attributes To Get"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10).Switch = "-l"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10).SyntaxPosition = 13
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10).PermanentBgColor = globalItemGroup_4_BackgroundColoR_

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(11).Index = 11
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(11).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(11).DisplayName = "LDAP Attributes To Omit"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(11).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(11).Switch = "-o"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(11).SyntaxPosition = 14
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(11).PermanentBgColor = globalItemGroup_4_BackgroundColoR_

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(12).Index = 12
        ' Items 12 to 14 are check boxes in group 2. Server Name, a text box, also uses group 2,
        ' so colour groups here do not follow control type.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(12).InputControlType = InputControlTypeEnum.CheckBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(12).DisplayName = "Disable Paged Searhes"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(12).Switch = "-g"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(12).SyntaxPosition = 15
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(12).PermanentBgColor = globalItemGroup_2_BackgroundColoR_

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(13).Index = 13
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(13).InputControlType = InputControlTypeEnum.CheckBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(13).DisplayName = "Export SAM Logic"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(13).Switch = "-m"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(13).SyntaxPosition = 16
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(13).PermanentBgColor = globalItemGroup_2_BackgroundColoR_

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(14).Index = 14
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(14).InputControlType = InputControlTypeEnum.CheckBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(14).DisplayName = "No Binary Values"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(14).Switch = "-n"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(14).SyntaxPosition = 17
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(14).PermanentBgColor = globalItemGroup_2_BackgroundColoR_

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(15).Index = 15
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(15).InputControlType = InputControlTypeEnum.TextBox
        ' The simple bind items in Export occupy positions 18 and 19: the user with "-a", then the
        ' password. In the Import branch the same pair sits at positions 11 and 12.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(15).DisplayName = "Simple bind User Distinguished name"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(15).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(15).Switch = "-a"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(15).SyntaxPosition = 18
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(15).PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(16).Index = 16
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(16).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(16).DisplayName = "Simple bind Password"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(16).AutoQuote = True
        ' IsPassword is set on exactly two items per branch, the simple bind password and the
        ' secure bind password.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(16).IsPassword = True
        ' The Switch is left empty, so this item carries no switch text of its own. Its
        ' SyntaxPosition 19 places it directly after the "-a" user at 18.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(16).Switch = ""
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(16).SyntaxPosition = 19
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(16).PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(17).Index = 17
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(17).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(17).DisplayName = "Secure bind User Name"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(17).AutoQuote = True
        ' Secure bind uses "-b" for the user at position 20. The domain and password that follow
        ' at 21 and 22 both have empty switches, the same pattern as the simple bind password.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(17).Switch = "-b"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(17).SyntaxPosition = 20
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(17).PermanentBgColor = globalItemGroup_4_BackgroundColoR_

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(18).Index = 18
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(18).InputControlType = InputControlTypeEnum.TextBox
        ' The domain entry is a quoted text box without IsPassword. It keeps group 4 with the
        ' other secure bind items, while the simple bind items use group 3.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(18).DisplayName = "Secure bind user Domain"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(18).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(18).Switch = ""
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(18).SyntaxPosition = 21
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(18).PermanentBgColor = globalItemGroup_4_BackgroundColoR_

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(19).Index = 19
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(19).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(19).DisplayName = "Secure bind Password"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(19).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(19).IsPassword = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(19).Switch = ""
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(19).SyntaxPosition = 22
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(19).PermanentBgColor = globalItemGroup_4_BackgroundColoR_

        ' The Help item never sets InputControlType or AutoQuote, so those fields keep the
        ' defaults from the ReDim. Its assignments run in a different order from the other blocks,
        ' which has no effect because each line writes a separate field.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(20).DisplayName = "Help"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(20).Switch = "/?"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(20).Index = 20
        ' In both branches, ExecuteOnDBLClick and IsHelpItem are set only on the Help item, and
        ' only the Help item uses the help background colour.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(20).ExecuteOnDBLClick = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(20).IsHelpItem = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(20).PermanentBgColor = globalHelpItemBackgroundColoR_
        ' Position 23 is the highest in the Export list, so Help ranks after every other option.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(20).SyntaxPosition = 23

        ' The Import entry shares SyntaxPosition 2 with Export but carries the switch "-i".
        ' Export's own Switch is empty.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).Index = 1
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).DisplayName = "Import"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).PermanentBgColor = globaldefaultItemBackgroundColoR_
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).PermanentFgColor = globaldefaultItemForegroundColoR_
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).Switch = "-i"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SyntaxPosition = 2


        ' This allocates 14 elements (upper bound 13), again without Preserve, and Count 14
        ' matches. The Import list is shorter than Export: it has no Root DN, filter, scope,
        ' attribute or check-box options beyond Verbose, Unicode Format and Ignore Errors.
        ReDim ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(13)
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 14
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "CSVDE"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' In the Import list, SyntaxPosition does not follow Index for the first few items.
        ' Item(1) Replace String is 6, Item(2) Server Name is 4, Item(3) Port Number is 8, Item(4)
        ' Log Path is 7 and Item(5) Verbose is 5. From Item(6) on, it is Index plus 3 again,
        ' ending with Help at 16. Positions 3 to 16 are still each used exactly once.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).Index = 0
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).DisplayName = "Import File"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).Switch = "-f"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SyntaxPosition = 3
        ' FileOpen is used here where Export uses FileSave. The filter string and the switch "-f"
        ' are the same in both branches.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).FileFilterString = "Comma-separated value files(*.csv)|*.csv"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).IsRequired = True

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).Index = 1
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).DisplayName = "Replace String"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).Switch = "-c"
        ' Position 6 matches Replace String in the Export list, even though this item sits at slot
        ' 1 here rather than slot 3.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SyntaxPosition = 6
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).Index = 2
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).DisplayName = "Server Name"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).Switch = "-s"
        ' Server Name keeps position 4 and group 2 in both branches, although its slot differs: 2
        ' here and 1 in Export.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SyntaxPosition = 4
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).PermanentBgColor = globalItemGroup_2_BackgroundColoR_

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).Index = 3
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).DisplayName = "Port Number"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).Switch = "-t"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SyntaxPosition = 8
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).PermanentBgColor = globalItemGroup_2_BackgroundColoR_

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).Index = 4
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).DisplayName = "Log Path"
        ' As in Export, Log Path browses for a folder, has switch "-j" and position 7. Only its
        ' slot differs, 4 in both lists.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).BrowseDialogType = BrowseDialogTypeStruct.Folder
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).Switch = "-j"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SyntaxPosition = 7
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).PermanentBgColor = globalItemGroup_3_BackgroundColoR_


        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).Index = 5
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).InputControlType = InputControlTypeEnum.CheckBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).DisplayName = "Verbose"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).Switch = "-v"
        ' Verbose sits at slot 5 but position 5, so it moves ahead of Replace String, Log Path and
        ' Port Number in position order while staying after them in slot order.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SyntaxPosition = 5
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).PermanentBgColor = globalItemGroup_3_BackgroundColoR_


        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).Index = 6
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).InputControlType = InputControlTypeEnum.CheckBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).DisplayName = "Unicode Format"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).Switch = "-u"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).SyntaxPosition = 9
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).PermanentBgColor = globalItemGroup_3_BackgroundColoR_


        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).Index = 7
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).InputControlType = InputControlTypeEnum.CheckBox
        ' Ignore Errors ("-k") appears only in the Import list. It takes position 10, the number
        ' that Root DN holds in the Export list.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).DisplayName = "Ignore Errors"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).Switch = "-k"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).SyntaxPosition = 10
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).Index = 8
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).InputControlType = InputControlTypeEnum.TextBox
        ' The simple bind user and password sit at positions 11 and 12 here, versus 18 and 19 in
        ' Export, with the same switch "-a", the same group 3 colour and the same empty switch on
        ' the password.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).DisplayName = "Simple bind User Distinguished name"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).Switch = "-a"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).SyntaxPosition = 11
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(9).Index = 9
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(9).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(9).DisplayName = "Simple bind Password"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(9).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(9).IsPassword = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(9).Switch = ""
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(9).SyntaxPosition = 12
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(9).PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(10).Index = 10
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(10).InputControlType = InputControlTypeEnum.TextBox
        ' Secure bind user, domain and password take positions 13 to 15 and the group 4 colour.
        ' Only the user has a switch ("-b"); the other two leave Switch empty.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(10).DisplayName = "Secure bind User Name"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(10).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(10).Switch = "-b"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(10).SyntaxPosition = 13
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(10).PermanentBgColor = globalItemGroup_4_BackgroundColoR_

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(11).Index = 11
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(11).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(11).DisplayName = "Secure bind user Domain"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(11).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(11).Switch = ""
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(11).SyntaxPosition = 14
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(11).PermanentBgColor = globalItemGroup_4_BackgroundColoR_

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(12).Index = 12
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(12).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(12).DisplayName = "Secure bind Password"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(12).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(12).IsPassword = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(12).Switch = ""
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(12).SyntaxPosition = 15
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(12).PermanentBgColor = globalItemGroup_4_BackgroundColoR_

        ' Help closes the Import list at position 16, the highest number here. It is set up
        ' exactly like the Export Help item, with no InputControlType assigned.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(13).DisplayName = "Help"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(13).Switch = "/?"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(13).Index = 13
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(13).ExecuteOnDBLClick = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(13).IsHelpItem = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(13).PermanentBgColor = globalHelpItemBackgroundColoR_
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(13).SyntaxPosition = 16
    End Function
#End Region
End Module
