' Builds the contact branch of the DSGET command tree. InitializeDSGetContact writes 27 entries
' into the collection reached through ADCommandsVirtualListviewTrEE_.Item(parentIndeX_), then that
' item's SubCommandsCollection slot 1, then that collection's slot 1. Its caller,
' InitializeDSGETData, runs it right after naming that same slot 1 "Contact", so the parent arrays
' must exist before the call. Each entry gets a label, usually a switch, a control type, a color
' group and a SyntaxPosition. The positions climb by one from 3 on slot 0 to 29 on slot 26,
' following slot order.
Option Strict Off
Option Explicit On
''' <summary>
''' Holds only InitializeDSGetContact, which changes the shared tree ADCommandsVirtualListviewTrEE_
''' in place instead of building a local collection.
''' </summary>
Module DSGET_Contact_Declarations
    'Initializes DSGET_Contact( ) commands 
    'Date -       8/24/09

    Public Function InitializeDSGetContact(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        '*******************Initialize Initial Values
        '*************Declare Item Main Data
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 27

        ' This level sets the flag False, while the parent level in InitializeDSGETData sets it
        ' True. The count of 27 above and the array created with upper bound 26 (slots 0 through
        ' 26) must change together whenever an entry is added or removed.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' Set True because none of the 27 entries below gets a sub-collection of its own. The
        ' parent level sets False, since each of its ten entries is filled by its own initializer.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = True

        ' -1 lies outside the slot range 0 to 26, so no entry of this list starts out marked as
        ' selected.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' ParentName is set only at this level; InitializeDSGETData gives the level above none.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "DSGET Contact"


        'Initialize SubCommand Collection 
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item = New MyCommandItem(26) {}

        '********************Initialize Item
        Dim item1 As New MyCommandItem

        '1.Contact DN(s)
        item1.DisplayName = "Contact DN(s)"
        ' Index always equals the array slot the entry is stored in, and SyntaxPosition is Index
        ' plus 3 for every entry here: 0 + 3 = 3 for this one, 26 + 3 = 29 for help.
        item1.Index = 0
        ' This entry sets no Switch, so it stands as a bare typed value rather than a flag. Only
        ' the format entry in slot 25 shares that, and that one gets its switches from combo
        ' choices.
        item1.InputControlType = InputControlTypeEnum.TextBox
        ' Color group 1 is used by this entry alone, which sets it apart from the flags that
        ' follow.
        item1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' AutoQuote appears here and on the four connection text boxes in slots 18 to 21, and on
        ' no checkbox.
        item1.AutoQuote = True
        item1.SyntaxPosition = 3
        ' This is the only entry of the 27 with IsRequired set.
        item1.IsRequired = True

        ' Each entry has all its fields filled before it is stored in its slot, and the same
        ' fill-then-store order repeats for every entry below.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0) = item1

        '2.Display Distinguished Names
        Dim item2 As New MyCommandItem

        ' Slots 1 through 17 follow one pattern: a CheckBox with its own switch, color group 2, no
        ' value text, and position Index plus 3 (here 1 + 3 = 4).
        item2.DisplayName = "Display Distinguished Names"
        item2.Switch = "-dn"
        item2.Index = 1
        item2.InputControlType = InputControlTypeEnum.CheckBox
        item2.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item2.SyntaxPosition = 4
        ' The slot number written here must match the Index set above it, 1 in this case.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1) = item2

        '3.Display First Names
        'Declare item
        Dim item3 As New MyCommandItem
        item3.DisplayName = "Display First Names"
        item3.Switch = "-fn"
        item3.Index = 2
        item3.InputControlType = InputControlTypeEnum.CheckBox
        item3.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item3.SyntaxPosition = 5
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2) = item3

        '4.Display Middle Initials
        'Declare item
        Dim item4 As New MyCommandItem
        item4.DisplayName = "Display Middle Initials"
        item4.Switch = "-mi"
        item4.Index = 3
        item4.InputControlType = InputControlTypeEnum.CheckBox
        item4.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item4.SyntaxPosition = 6
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3) = item4

        '5.Display Last Names
        'Declare item
        Dim item5 As New MyCommandItem
        item5.DisplayName = "Display Last Names"
        item5.Switch = "-ln"
        item5.Index = 4
        item5.InputControlType = InputControlTypeEnum.CheckBox
        item5.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item5.SyntaxPosition = 7
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4) = item5

        '6.Display Display Names
        'Declare item
        Dim item6 As New MyCommandItem
        item6.DisplayName = "Display Display Names"
        ' The switch is "-display" even though the label repeats the word, so labels and switches
        ' are not derived from each other and each must be edited on its own.
        item6.Switch = "-display"
        item6.Index = 5
        item6.InputControlType = InputControlTypeEnum.CheckBox
        item6.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item6.SyntaxPosition = 8
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5) = item6

        '7.Display Descriptions
        'Declare item
        Dim item7 As New MyCommandItem
        item7.DisplayName = "Display Descriptions"
        item7.Switch = "-desc"
        item7.Index = 6
        item7.InputControlType = InputControlTypeEnum.CheckBox
        item7.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item7.SyntaxPosition = 9
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6) = item7

        '8.Display Offices
        'Declare item
        Dim item8 As New MyCommandItem
        item8.DisplayName = "Display Offices"
        item8.Switch = "-office"
        item8.Index = 7
        item8.InputControlType = InputControlTypeEnum.CheckBox
        item8.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item8.SyntaxPosition = 10
        ' Slot 7, like every display flag, sets neither AutoQuote nor IsRequired.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7) = item8

        '9.Display Phone Numbers
        'Declare item
        Dim item9 As New MyCommandItem
        item9.DisplayName = "Display Phone Numbers"
        item9.Switch = "-tel"
        item9.Index = 8
        item9.InputControlType = InputControlTypeEnum.CheckBox
        item9.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item9.SyntaxPosition = 11
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8) = item9

        '10.Display Emails
        'Declare item 
        Dim item10 As New MyCommandItem
        item10.DisplayName = "Display Emails"
        item10.Switch = "-email"
        item10.Index = 9
        item10.InputControlType = InputControlTypeEnum.CheckBox
        item10.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item10.SyntaxPosition = 12
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(9) = item10

        '11.Display Home Phones
        'Declare item 
        Dim item11 As New MyCommandItem
        item11.DisplayName = "Display Home Phones"
        item11.Switch = "-hometel"
        item11.Index = 10
        item11.InputControlType = InputControlTypeEnum.CheckBox
        item11.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item11.SyntaxPosition = 13
        ' Slot 10 takes position 13, which keeps the Index-plus-3 rule from slot 0.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(10) = item11

        '12.Display Pager Numbers
        'Declare item 
        Dim item12 As New MyCommandItem
        item12.DisplayName = "Display Pager Numbers"
        item12.Switch = "-pager"
        item12.Index = 11
        item12.InputControlType = InputControlTypeEnum.CheckBox
        item12.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item12.SyntaxPosition = 14
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(11) = item12

        '13.Display Mobile Numbers
        'Declare item  
        Dim item13 As New MyCommandItem
        item13.DisplayName = "Display Mobile Numbers"
        item13.Switch = "-mobile"
        item13.Index = 12
        item13.InputControlType = InputControlTypeEnum.CheckBox
        item13.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item13.SyntaxPosition = 15
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(12) = item13

        '14.Display Fax Numbers
        'Declare item
        Dim item14 As New MyCommandItem
        item14.DisplayName = "Display Fax Numbers"
        item14.Switch = "-fax"
        item14.Index = 13
        item14.InputControlType = InputControlTypeEnum.CheckBox
        item14.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item14.SyntaxPosition = 16
        ' Slot 13 keeps color group 2 and CheckBox like the other display flags.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(13) = item14

        '15.Display IP Phones
        'Declare item
        Dim item15 As New MyCommandItem
        item15.DisplayName = "Display IP Phones"
        item15.Switch = "-iptel"
        item15.Index = 14
        item15.InputControlType = InputControlTypeEnum.CheckBox
        item15.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item15.SyntaxPosition = 17
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(14) = item15

        '16.Display Titles
        'Declare item
        Dim item16 As New MyCommandItem
        item16.DisplayName = "Display Titles"
        item16.Switch = "-title"
        item16.Index = 15
        item16.InputControlType = InputControlTypeEnum.CheckBox
        item16.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item16.SyntaxPosition = 18
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(15) = item16

        '17.Display Departments
        'Declare item
        Dim item17 As New MyCommandItem
        item17.DisplayName = "Display Departments"
        item17.Switch = "-dept"
        item17.Index = 16
        item17.InputControlType = InputControlTypeEnum.CheckBox
        item17.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item17.SyntaxPosition = 19
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(16) = item17

        '18.Display Company
        'Declare item
        Dim item18 As New MyCommandItem
        item18.DisplayName = "Display Company"
        item18.Switch = "-company"
        item18.Index = 17
        item18.InputControlType = InputControlTypeEnum.CheckBox
        item18.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item18.SyntaxPosition = 20
        ' Slot 17 closes the display flags at position 20. The connection text boxes start right
        ' after at 21.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(17) = item18


        'Part of Shared Values Collection 
        '19."Server"
        'Declare item
        Dim item19 As New MyCommandItem
        ' Slots 18 to 21 are the connection values. All are AutoQuoted text boxes in color group
        ' 4, and each has a SharedValuesGroupIndex; in slot order these are 68, 69, 70 and 71.
        item19.DisplayName = "Server"
        item19.Switch = "-s"
        item19.Index = 18
        ' Quiet Mode later takes group 72, and no other entry in this list sets a
        ' SharedValuesGroupIndex.
        item19.SharedValuesGroupIndex = 68
        item19.InputControlType = InputControlTypeEnum.TextBox
        ' The list "-d-" wraps the Domain entry's switch in dashes, and Domain's own list "-s-"
        ' wraps this entry's switch, so the two entries name each other.
        item19.ExclusiveList = "-d-"
        item19.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        item19.AutoQuote = True
        item19.SyntaxPosition = 21
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(18) = item19

        '20."Domain"
        'Declare item
        Dim item20 As New MyCommandItem
        item20.DisplayName = "Domain"
        item20.Switch = "-d"
        item20.Index = 19
        item20.SharedValuesGroupIndex = 69
        item20.InputControlType = InputControlTypeEnum.TextBox
        ' This mirrors the Server entry's list; changing either switch means updating both lists.
        item20.ExclusiveList = "-s-"
        item20.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        item20.AutoQuote = True
        item20.SyntaxPosition = 22
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(19) = item20

        '21."Connect as User"
        'Declare item
        Dim item21 As New MyCommandItem
        item21.DisplayName = "Connect as User"
        item21.Switch = "-u"
        item21.Index = 20
        item21.SharedValuesGroupIndex = 70
        ' This is the only entry here with a BrowseDialogType, set to the Users kind.
        item21.BrowseDialogType = BrowseDialogTypeStruct.Users
        item21.InputControlType = InputControlTypeEnum.TextBox
        item21.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        item21.AutoQuote = True
        item21.SyntaxPosition = 23
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(20) = item21

        '22."Password"
        'Declare item
        Dim item22 As New MyCommandItem
        item22.DisplayName = "Password"
        item22.Switch = "-p"
        item22.Index = 21
        item22.SharedValuesGroupIndex = 71
        item22.InputControlType = InputControlTypeEnum.TextBox
        ' IsPassword is set on this slot only.
        item22.IsPassword = True
        item22.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        item22.AutoQuote = True
        item22.SyntaxPosition = 24
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(21) = item22


        '23."Continuous Mode"
        'Declare item
        Dim item23 As New MyCommandItem
        ' Slots 22 to 25 form color group 5: three mode checkboxes plus the format chooser.
        item23.DisplayName = "Continuous Mode"
        item23.Switch = "-c"
        item23.Index = 22
        item23.InputControlType = InputControlTypeEnum.CheckBox
        item23.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        item23.SyntaxPosition = 25
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(22) = item23

        '24."Quiet Mode"
        'Declare item
        Dim item24 As New MyCommandItem

        item24.DisplayName = "Quiet Mode"
        item24.Switch = "-q"
        item24.Index = 23
        ' Quiet Mode is the only checkbox that sets a SharedValuesGroupIndex.
        item24.SharedValuesGroupIndex = 72
        item24.InputControlType = InputControlTypeEnum.CheckBox
        item24.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        item24.SyntaxPosition = 26
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(23) = item24

        '25."List Output"
        'Declare item
        Dim item25 As New MyCommandItem
        item25.DisplayName = "List Output"
        item25.Switch = "-l"
        item25.Index = 24
        item25.InputControlType = InputControlTypeEnum.CheckBox
        ' List Output is a plain flag with no shared group, unlike Quiet Mode.
        item25.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        item25.SyntaxPosition = 27
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(24) = item25

        '26."Format"
        'Declare item
        Dim item26 As New MyCommandItem

        ' The comment above calls this entry "Format", but its DisplayName is "Input/Output
        ' Format".
        item26.DisplayName = "Input/Output Format"
        ' The switch is left empty because each combo choice below carries its own switch.
        item26.Switch = ""
        item26.Index = 25
        item26.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' ForceTextValueColorToSwitchColor is set on this entry alone.
        item26.ForceTextValueColorToSwitchColor = True
        item26.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        item26.SyntaxPosition = 28

        'Set ComboBox Items 
        item26.ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
        ' The count of 3 matches the array created with upper bound 2 (slots 0, 1, 2), and the two
        ' must change together.
        item26.ComboBoxItems.Count = 3
        ' Each choice pairs an upper-case label with the same letters in lower case behind a dash,
        ' for example "UCO" with "-uco".
        item26.ComboBoxItems.Item(0).DisplayName = "UC"
        item26.ComboBoxItems.Item(0).Switch = "-uc"
        item26.ComboBoxItems.Item(1).DisplayName = "UCO"
        item26.ComboBoxItems.Item(1).Switch = "-uco"
        item26.ComboBoxItems.Item(2).DisplayName = "UCI"
        item26.ComboBoxItems.Item(2).Switch = "-uci"

        ' Slot 25 holds the format entry, in line with its Index of 25.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(25) = item26

        '27."Help"
        'Declare item
        Dim item27 As New MyCommandItem

        ' Help uses "/?" rather than a dash switch, its own color global, and sets no
        ' InputControlType.
        item27.DisplayName = "Help"
        item27.Switch = "/?"
        item27.Index = 26
        ' ExecuteOnDBLClick and IsHelpItem are set on this entry only.
        item27.ExecuteOnDBLClick = True
        item27.IsHelpItem = True
        item27.PermanentBgColor = globalHelpItemBackgroundColoR_
        item27.SyntaxPosition = 29
        ' Slot 26 fills the last slot of the array. Adding an entry needs the count and the array
        ' bound raised first, plus an Index and position that continue the sequence.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(26) = item27

    End Function
End Module
