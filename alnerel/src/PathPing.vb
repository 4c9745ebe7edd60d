''' <summary>
''' Describes the pathping command's options as a flat fourteen-entry MyCommandItemCollection and
''' returns it. Each option is built in the shared local aMyCommandItem and given a switch, an input
''' control kind, a background colour group and a SyntaxPosition. It is then copied into the array
''' slot matching its Index. The required target name is built near the end but stored in slot 0.
''' IsEndOfBranch is set and no entry gets a sub-collection, so this list ends its branch of the
''' menu tree.
''' </summary>
Module PathPing
    Public Function InitializePathPingData() As MyCommandItemCollection
        ' Count is assigned before the array exists. Its value of 14 matches bounds 0 to 13 and
        ' must be kept in step by hand.
        InitializePathPingData.Count = 14
        InitializePathPingData.Item = New MyCommandItem(13) {}
        ' False here, where the NSLookup menu sets True.
        InitializePathPingData.ExtractDataOfSelectedItemOnly = False
        InitializePathPingData.IsEndOfBranch = True
        ' -1 marks no selection, since slots start at 0.
        InitializePathPingData.CurrentlySelectedItemIndex = -1
        ' ParentName is given here but not in the NSLookup or PortQuery lists.
        InitializePathPingData.ParentName = "PathPing"

        'OPTIONS or MODES
        Dim aMyCommandItem As MyCommandItem

        ' The background colour groups cluster the options. Group 1 covers -n, -h, -g, -p, -q, -w
        ' and -i; group 2 covers the two IP-version switches; group 3 covers the -P, -R and -T
        ' tests; group 6 covers the target. Help has a colour of its own.
        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 1
        aMyCommandItem.DisplayName = "Do Not Resolve Addresses To Host Names"
        aMyCommandItem.Switch = "-n"
        aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' SyntaxPosition is independent of Index and of array order. Across the fourteen entries
        ' the values run from 2 to 15 with no repeats, and 1 is unused. For example, -g sits in
        ' slot 3 but has position 2, ahead of -h (3) and -i (4).
        aMyCommandItem.SyntaxPosition = 5

        InitializePathPingData.Item(1) = aMyCommandItem

        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 2
        aMyCommandItem.DisplayName = "Maximum Hops"
        aMyCommandItem.Switch = "-h"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' AutoQuote is set explicitly for the -h, -g and -i text inputs and for the target, and
        ' also for the -4 and -6 check boxes. It is not set on -n, -q, -w or the RSVP check boxes.
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 3

        InitializePathPingData.Item(2) = aMyCommandItem

        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 3
        aMyCommandItem.DisplayName = "Loose Source Route Along Host List"
        aMyCommandItem.Switch = "-g"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 2

        InitializePathPingData.Item(3) = aMyCommandItem

        aMyCommandItem.Index = 4
        aMyCommandItem.DisplayName = "Ping Wait Period"
        aMyCommandItem.Switch = "-p"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 6

        InitializePathPingData.Item(4) = aMyCommandItem

        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 5
        aMyCommandItem.DisplayName = "Number Of Queries Per Hop"
        aMyCommandItem.Switch = "-q"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 7

        InitializePathPingData.Item(5) = aMyCommandItem

        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 6
        aMyCommandItem.DisplayName = "Reply Wait Timeout"
        aMyCommandItem.Switch = "-w"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 8

        InitializePathPingData.Item(6) = aMyCommandItem

        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 7
        aMyCommandItem.DisplayName = "Source IP Address"
        aMyCommandItem.Switch = "-i"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 4

        InitializePathPingData.Item(7) = aMyCommandItem

        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 8
        aMyCommandItem.DisplayName = "Force IPv4"
        aMyCommandItem.Switch = "-4"
        aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        ' Positions 12 and 13 for -4 and -6 are the highest of any switch, exceeded only by the
        ' target (14) and help (15).
        aMyCommandItem.SyntaxPosition = 12

        InitializePathPingData.Item(8) = aMyCommandItem

        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 9
        aMyCommandItem.DisplayName = "Force IPv6"
        aMyCommandItem.Switch = "-6"
        aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 13

        InitializePathPingData.Item(9) = aMyCommandItem

        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 10
        aMyCommandItem.DisplayName = "Test RSVP Path Connectivity"
        aMyCommandItem.Switch = "-P"
        aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 9

        InitializePathPingData.Item(10) = aMyCommandItem

        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 11
        aMyCommandItem.DisplayName = "Test Hops For RSVP Awareness"
        aMyCommandItem.Switch = "-R"
        aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 10

        InitializePathPingData.Item(11) = aMyCommandItem

        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 12
        aMyCommandItem.DisplayName = "Test Hops Connectivity With L2 Priority Tags"
        aMyCommandItem.Switch = "-T"
        aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 11

        InitializePathPingData.Item(12) = aMyCommandItem

        ' The mandatory target has no Switch, is flagged IsRequired, and takes position 14, above
        ' every switch. It is built after the options but written to slot 0.
        aMyCommandItem = New MyCommandItem 'MANDATORY PARAMETERS
        aMyCommandItem.Index = 0
        aMyCommandItem.DisplayName = "Target Name"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.IsRequired = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_6_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = 14

        InitializePathPingData.Item(0) = aMyCommandItem

        ' The help entry has no InputControlType and runs on double-click. IsHelpItem and its own
        ' background colour set it apart from the options.
        aMyCommandItem = New MyCommandItem
        aMyCommandItem.Index = 13
        aMyCommandItem.DisplayName = "Help"
        aMyCommandItem.Switch = "/?"
        aMyCommandItem.ExecuteOnDBLClick = True
        aMyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        aMyCommandItem.IsHelpItem = True
        aMyCommandItem.SyntaxPosition = 15

        ' There is no Return statement, so the caller receives whatever InitializePathPingData
        ' holds when End Function is reached.
        InitializePathPingData.Item(13) = aMyCommandItem
    End Function
End Module
