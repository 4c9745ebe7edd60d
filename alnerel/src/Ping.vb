''' <summary>
''' Builds and returns the list of ping options, one item per slot. Each option is a new item whose
''' fields are set and which is then stored in the array slot it names. Slot order and
''' SyntaxPosition are separate, so the slot decides where an item sits in the list and the position
''' decides where it goes on the command line. Slots are filled in order 1 to 16, then 0, then 17.
''' Every slot is filled before the function returns.
''' </summary>
Module Ping
    ''' <summary>
    ''' Builds the ping switch list. Slot 0 holds the required target, slot 17 holds help, and slots
    ''' 1 to 16 are optional switches.
    ''' </summary>
    Public Function InitializePingData() As MyCommandItemCollection
        ' The result is the function's implicit return variable, returned at End Function. Count
        ' 18 matches the upper bound of 17 on the array, giving slots 0 to 17.
        InitializePingData.Count = 18
        ' Count does not follow from the array bound, and the bound does not follow from Count.
        ' Adding a switch means raising both 17 here and 18 above, and giving the new item a free
        ' slot.
        InitializePingData.Item = New MyCommandItem(17) {}
        InitializePingData.ExtractDataOfSelectedItemOnly = False
        InitializePingData.IsEndOfBranch = True
        ' -1 lies outside the slot range 0 to 17, so on return this index refers to no item.
        InitializePingData.CurrentlySelectedItemIndex = -1
        InitializePingData.ParentName = "Ping"

        'OPTIONS or MODES
        Dim aMyCommandItem As MyCommandItem

        aMyCommandItem = New MyCommandItem
        ' In this function every item's Index equals the slot it is stored in. For example, Index
        ' 1 goes to Item(1) and Index 17 goes to Item(17). Keep the two equal when moving an item.
        aMyCommandItem.Index = 1
        aMyCommandItem.DisplayName = "Continuous Pinging"
        aMyCommandItem.Switch = "-t"
        ' Switches without a value, such as -t, -a, -f, -R, -4 and -6, use a CheckBox. Switches
        ' that need a count, size, address or host list use a TextBox.
        aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Every switch's position is its slot plus one; for example, -w in slot 12 goes out at 13.
        ' Inserting a switch in the middle means shifting every later position, including those of
        ' the target and help.
        aMyCommandItem.SyntaxPosition = 2

        InitializePingData.Item(1) = aMyCommandItem

        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 2
        aMyCommandItem.DisplayName = "Resolve Addresses To Hosts"
        aMyCommandItem.Switch = "-a"
        aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 3

        InitializePingData.Item(2) = aMyCommandItem

        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 3
        aMyCommandItem.DisplayName = "Nunber Of Echo Requests"
        aMyCommandItem.Switch = "-n"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' AutoQuote is set item by item, not by control type. The text switches -l, -i, -r, -j, -k
        ' and -w leave it at its default. The checkbox switches -R, -4 and -6 set it.
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 4

        InitializePingData.Item(3) = aMyCommandItem

        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 4
        aMyCommandItem.DisplayName = "Send Buffer Size"
        aMyCommandItem.Switch = "-l"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 5

        InitializePingData.Item(4) = aMyCommandItem

        aMyCommandItem = New MyCommandItem 'OPTIONS or MODES
        aMyCommandItem.Index = 5
        aMyCommandItem.DisplayName = "Dont Fragment Flag In Packet"
        aMyCommandItem.Switch = "-f"
        aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 6

        InitializePingData.Item(5) = aMyCommandItem

        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 6
        aMyCommandItem.DisplayName = "time to live"
        aMyCommandItem.Switch = "-i"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 7

        InitializePingData.Item(6) = aMyCommandItem

        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 7
        aMyCommandItem.DisplayName = "Type Of Service"
        aMyCommandItem.Switch = "-v"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 8

        InitializePingData.Item(7) = aMyCommandItem

        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 8
        aMyCommandItem.DisplayName = "Record Route For Count Hops"
        aMyCommandItem.Switch = "-r"
        ' -r sets no AutoQuote, while its group partner -s does. Sharing a colour group does not
        ' make two items share other settings.
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' -r and -s use group 2 colouring, and -j, -k and -w use group 3. -R, -S, -4 and -6 return
        ' to group 1 even though they come later.
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 9

        InitializePingData.Item(8) = aMyCommandItem

        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 9
        aMyCommandItem.DisplayName = "Time Stamp For Count Hops"
        aMyCommandItem.Switch = "-s"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 10

        InitializePingData.Item(9) = aMyCommandItem

        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 10
        aMyCommandItem.DisplayName = "Loose Source Route Along Host List"
        aMyCommandItem.Switch = "-j"
        ' -j and -k exclude each other, and each ExclusiveList names the other switch in the "-k-"
        ' form. Keep both sides in step when either switch changes.
        aMyCommandItem.ExclusiveList = "-k-"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 11

        InitializePingData.Item(10) = aMyCommandItem

        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 11
        aMyCommandItem.DisplayName = "Strict Source Route Along Host List"
        aMyCommandItem.Switch = "-k"
        aMyCommandItem.ExclusiveList = "-j-"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 12

        InitializePingData.Item(11) = aMyCommandItem

        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 12
        aMyCommandItem.DisplayName = "Reply Wait Timeout"
        aMyCommandItem.Switch = "-w"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 13

        InitializePingData.Item(12) = aMyCommandItem

        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 13
        aMyCommandItem.DisplayName = "Trace Round Trip Path"
        ' -R differs from -r in slot 8 only by case, and -S in slot 14 differs from -s in slot 9
        ' the same way. Any lookup that matches items by their Switch text must therefore compare
        ' case-sensitively, or these pairs collide.
        aMyCommandItem.Switch = "-R"
        aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 14

        InitializePingData.Item(13) = aMyCommandItem

        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 14
        aMyCommandItem.DisplayName = "Source Address"
        aMyCommandItem.Switch = "-S"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 15

        InitializePingData.Item(14) = aMyCommandItem

        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 15
        aMyCommandItem.DisplayName = "Force IPv4"
        aMyCommandItem.Switch = "-4"
        aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 16

        InitializePingData.Item(15) = aMyCommandItem

        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 16
        aMyCommandItem.DisplayName = "Force IPv6"
        aMyCommandItem.Switch = "-6"
        aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 17

        InitializePingData.Item(16) = aMyCommandItem

        ' The target is built after the options but stored in slot 0 explicitly, so the build
        ' order does not affect the slot.
        aMyCommandItem = New MyCommandItem 'MANDATORY PARAMETERS
        aMyCommandItem.Index = 0
        aMyCommandItem.DisplayName = "Target Name"
        ' The target is the only item that sets no Switch. Only its value goes on the command
        ' line, at position 18.
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.AutoQuote = True
        ' IsRequired is set on the target alone. Every switch in slots 1 to 16 is left optional.
        aMyCommandItem.IsRequired = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_6_BackgroundColoR_
        ' 18 places the target after all sixteen switches, which take positions 2 to 17. Help at
        ' 19 comes last.
        aMyCommandItem.SyntaxPosition = 18

        InitializePingData.Item(0) = aMyCommandItem

        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 17
        aMyCommandItem.DisplayName = "Help"
        ' Help is the only item that sets no InputControlType. It is also the only one marked
        ' ExecuteOnDBLClick and IsHelpItem.
        aMyCommandItem.Switch = "/?"
        aMyCommandItem.ExecuteOnDBLClick = True
        aMyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        aMyCommandItem.IsHelpItem = True
        ' 19 is one past the target's 18, so help is the last item in syntax order, as it is last
        ' in slot order.
        aMyCommandItem.SyntaxPosition = 19

        InitializePingData.Item(17) = aMyCommandItem
    End Function
End Module
