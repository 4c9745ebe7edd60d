''' <summary>
''' Sets up the option rows of the DSADD Computer command inside the global command tree. It reaches
''' the collection two levels below the entry at parentIndeX_, through the first sub-command and
''' then that one's first sub-command. It sets that collection's header fields, replaces its items
''' with a new twelve-slot array, and fills every slot in turn. Each row gets a label, an input
''' control kind, a colour group, and matching Index and SyntaxPosition values. Most rows also get a
''' switch string taken from the options of the Windows dsadd computer command, such as -samid,
''' -memberof or -uc. Nothing is read back, so the work is pure configuration of state the tree
''' already holds.
''' </summary>
Module DSADD_computer_Declarations_vb


    ''' <summary>
    ''' Writes only through the global ADCommandsVirtualListviewTrEE_. The entry at parentIndeX_,
    ''' its first sub-command and that one's first sub-command must already exist with
    ''' SubCommandsCollection set, because every line goes through them. Calling it again rebuilds
    ''' the same twelve rows. The item array is recreated before filling, so whatever that
    ''' collection held before is dropped.
    ''' </summary>
    Public Function InitializeDSADDComputer(ByVal parentIndeX_ As Integer) As MyCommandItemCollection


        ' Count must equal the length of the array created below. MyCommandItem(11) declares an
        ' upper bound of 11, which gives slots 0 through 11, twelve in all. Adding or removing an
        ' option means changing this number, the array bound and the Index values together.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 12
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' IsEndOfBranch is True here, and none of the twelve rows below is given a
        ' SubCommandsCollection of its own. These rows are therefore the deepest level under this
        ' entry.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
        ' -1 lies outside the valid slot range 0 to 11, so no row starts out selected. Code that
        ' reads this value has to allow for -1.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' ParentName is the only place where the command's title is stored in this routine. The
        ' rows below carry only their own labels.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "DSADD Computer"
        ' The fresh array must be created before any row is written, because every later
        ' assignment targets its elements. If this line moved below any row, it would wipe the
        ' values already set on those rows.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item = New MyCommandItem(11) {}

        ' Row 0, the computer's distinguished name, is the only row with IsRequired set and the
        ' only row given no Switch at all. Its value is meant to stand on its own rather than
        ' follow a flag, as dsadd computer expects the object DN as its first argument.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).DisplayName = "Computer DN"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' AutoQuote is True on the nine text rows 0 to 8 and is left unset on the checkbox, combo
        ' and help rows. Free-text values such as a DN, a description or a location can contain
        ' spaces.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).AutoQuote = True
        ' SyntaxPosition equals Index plus 3 on every row here, running from 3 on row 0 to 14 on
        ' row 11. For example, Group DN at Index 4 sits at position 7. Keep the two in step when
        ' inserting or moving a row.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SyntaxPosition = 3
        ' Index repeats the array slot number on every row in this routine. Reordering rows
        ' therefore means rewriting Index as well as moving the block of assignments.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).Index = 0
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).IsRequired = True


        ' Rows 0 to 4 describe the new computer object itself and share
        ' globalItemGroup_1_BackgroundColoR_. Rows 5 to 8 use group 2, rows 9 and 10 use group 3,
        ' and Help uses group 4, so the colour bands follow these four groupings.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).DisplayName = "SAM Name"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SyntaxPosition = 4
        ' From this row on, each text row pairs a dsadd computer switch with a TextBox value.
        ' Switch holds only the flag text, here the one that sets the account's SAM name.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).Switch = "-samid"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).Index = 1


        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).DisplayName = "Description"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SyntaxPosition = 5
        ' Description and Location, the next row, differ from SAM Name only in their label, switch
        ' and position. Their colour group, control kind and quoting are identical.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).Switch = "-desc"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).Index = 2


        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).DisplayName = "Location"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SyntaxPosition = 6
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).Switch = "-loc"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).Index = 3

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).DisplayName = "Group DN"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SyntaxPosition = 7
        ' -memberof takes a group DN. Like the other text rows, this row accepts one free-text
        ' value.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).Switch = "-memberof"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).Index = 4

        ' Server and Domain, rows 5 and 6, start the connection group that shares
        ' globalItemGroup_2_BackgroundColoR_ with Connect as User and Password.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).DisplayName = "Server"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SyntaxPosition = 8
        ' Rows 5 to 9 (Server, Domain, Connect as User, Password and Quite Mode) each get a
        ' distinct SharedValuesGroupIndex, 68 through 72 in row order. The other seven rows set
        ' none.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).SharedValuesGroupIndex = 68
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).Switch = "-s"
        ' Server and Domain point at each other. Server's ExclusiveList holds "-d-" and Domain's
        ' holds "-s-", each containing the other row's Switch text. Changing either switch means
        ' updating the partner's ExclusiveList to match.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).ExclusiveList = "-d-"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5).Index = 5

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6).DisplayName = "Domain"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6).PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6).SyntaxPosition = 9
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6).SharedValuesGroupIndex = 69
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6).Switch = "-d"
        ' This is the mirror of Server's ExclusiveList. Both sides have to be kept, because each
        ' row names only its partner.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6).ExclusiveList = "-s-"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(6).Index = 6

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(7).DisplayName = "Connect as User"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(7).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(7).PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(7).AutoQuote = True
        ' Rows 7 and 8 set SharedValuesGroupIndex before SyntaxPosition, unlike rows 5 and 6. The
        ' order has no effect, since each assignment writes a separate property of the same
        ' element.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(7).SharedValuesGroupIndex = 70
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(7).SyntaxPosition = 10
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(7).Switch = "-u"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(7).Index = 7

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(8).DisplayName = "Password"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(8).InputControlType = InputControlTypeEnum.TextBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(8).PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(8).AutoQuote = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(8).SharedValuesGroupIndex = 71
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(8).SyntaxPosition = 11
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(8).Switch = "-p"
        ' Of the twelve rows, only this one has IsPassword set. This marks the value entered for
        ' -p as a password, apart from the plain text rows.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(8).IsPassword = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(8).Index = 8

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9).DisplayName = "Quite Mode"
        ' Quite Mode is a CheckBox and gets no AutoQuote. The -q switch takes no value, so there
        ' is nothing to quote.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9).InputControlType = InputControlTypeEnum.CheckBox
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9).SharedValuesGroupIndex = 72
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9).PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9).SyntaxPosition = 12
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9).Switch = "-q"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(9).Index = 9

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10).DisplayName = "Input/Output Format"
        ' This row's own Switch is set to empty text. The switches it can contribute sit on its
        ' three combo entries instead.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10).Switch = ""
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10).Index = 10
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10).InputControlType = InputControlTypeEnum.ComboBox
        ' ForceTextValueColorToSwitchColor is set on this row alone among the twelve.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10).ForceTextValueColorToSwitchColor = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10).PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10).SyntaxPosition = 13
        ' MyComboBoxItemStruct(2) gives slots 0 to 2, which matches Count = 3 on the next line.
        ' The two numbers must change together, and the array must exist before the entries below
        ' are written into it.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10).ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10).ComboBoxItems.Count = 3
        ' Each entry pairs a short label with its switch: UC with -uc, UCO with -uco and UCI with
        ' -uci. The three are alternatives in one ComboBox rather than separate rows.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10).ComboBoxItems.Item(0).DisplayName = "UC"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10).ComboBoxItems.Item(0).Switch = "-uc"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10).ComboBoxItems.Item(1).DisplayName = "UCO"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10).ComboBoxItems.Item(1).Switch = "-uco"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10).ComboBoxItems.Item(2).DisplayName = "UCI"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(10).ComboBoxItems.Item(2).Switch = "-uci"


        ' Help is the last row and sets no InputControlType or AutoQuote. Its Switch is the bare
        ' /? flag. ExecuteOnDBLClick and IsHelpItem are set only here, so this row is acted on
        ' rather than filled with a value.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(11).DisplayName = "Help"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(11).Switch = "/?"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(11).Index = 11
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(11).ExecuteOnDBLClick = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(11).IsHelpItem = True
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(11).PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        ' At 14, this is the highest SyntaxPosition in the list, one above the format row's 13. A
        ' new row placed after Help would take 15.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(11).SyntaxPosition = 14
    End Function
End Module
