' Builds the branch of the shared NetCommandsVirtualListviewTrEE_ structure that describes the
' netsh interface portproxy add command, writing MyCommandItem arrays in place at nested
' SubCommandsCollection levels. InitializeNetshInterfacePortProxyAddData is the entry point. It
' reaches the add node through Item(parentIndeX_), then sub-items 8, 8 and 0, allocates five
' variant entries there, and labels each one. After labeling each variant it calls that variant's
' initializer. The v4tov6, v6tov4 and v6tov6 initializers each fill the list under variant 1, 2 or
' 3 with five parameter items and one help item. The variant array must exist before those
' initializers run, because they index into it.
Imports Microsoft.Win32

#Region "Netsh Interface PortProxy Add"
#Region "Netsh Interface PortProxy Add v4tov6"
''' <summary>
''' Supplies the parameter list for the IPv4-to-IPv6 variant, stored under entry 1 of the add node's
''' variant array.
''' </summary>
Module PortProxy_Add_v4tov6
    ''' <summary>
    ''' Writes six items under variant entry 1, so it relies on
    ''' InitializeNetshInterfacePortProxyAddData having already allocated the variant array.
    ''' parentIndeX_ selects the top-level tree entry and must be a valid index into
    ''' NetCommandsVirtualListviewTrEE_. The caller in PortProxy_Add ignores the return value and
    ''' uses the function only for its writes into the tree.
    ''' </summary>
    Public Function InitializeNetshInterfacePortProxyAddv4tov6Data(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        'create subcommands for Netsh Interface PortProxy Add v4tov6 command
        'subitems: listenport, connectaddress, connectport, listenaddress, protocol, help
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(1).SubCommandsCollection.Count = 6
        ' An upper bound of 5 gives indices 0 through 5, which is six slots and matches the Count
        ' of 6 set just above. The two values must change together whenever an item is added or
        ' removed. ReDim without Preserve creates a fresh array, so any items already at this
        ' level are dropped.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(1).SubCommandsCollection.Item(5)
        ' Each parameter list sets this flag False, unlike the variant list in PortProxy_Add,
        ' which sets it True because only one of its entries is picked.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ' Marks this list as a leaf level. None of its items is given a sub-list in this file.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = True
        ' -1 is not a valid array index, so the list starts with no item selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' Holds the full command path this list belongs to, for example "Netsh Interface PortProxy
        ' Add v4tov6" for variant entry 1.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "Netsh Interface PortProxy Add v4tov6"

        ' Listen Port is the only item in this list flagged IsRequired; connect address, connect
        ' port, listen address and protocol stay optional. Every parameter uses a switch ending in
        ' "=", sets AutoQuote and ConcatenateTextValueToPrevText, and shares the group 1
        ' background colour, so the five parameters appear as one block apart from the help item.
        Dim PortProxy_Add_listenPort As New MyCommandItem With
        {
            .Index = 0,
            .DisplayName = "Listen Port",
            .Switch = "listenport=",
            .InputControlType = InputControlTypeEnum.TextBox,
            .AutoQuote = True,
            .IsRequired = True,
            .ConcatenateTextValueToPrevText = True,
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
            .SyntaxPosition = 7
        }
        ' Each item goes into the array slot equal to its .Index value, here 0. Every list in this
        ' file keeps the slot and the Index identical.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(1).SubCommandsCollection.Item(0) = PortProxy_Add_listenPort

        ' SyntaxPosition climbs by one per parameter: 7 for listen port, 8 here, then 9, 10 and
        ' 11, with help at 12. All of these come after the variant keyword, which PortProxy_Add
        ' places at 6.
        Dim PortProxy_Add_connectAddress As New MyCommandItem With
        {
            .Index = 1,
            .DisplayName = "Connect Address",
            .Switch = "connectaddress=",
            .InputControlType = InputControlTypeEnum.TextBox,
            .AutoQuote = True,
            .ConcatenateTextValueToPrevText = True,
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
            .SyntaxPosition = 8
        }
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(1).SubCommandsCollection.Item(1) = PortProxy_Add_connectAddress

        Dim PortProxy_Add_connectPort As New MyCommandItem With
        {
            .Index = 2,
            .DisplayName = "Connect Port",
            .Switch = "connectport=",
            .InputControlType = InputControlTypeEnum.TextBox,
            .AutoQuote = True,
            .ConcatenateTextValueToPrevText = True,
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
            .SyntaxPosition = 9
        }
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(1).SubCommandsCollection.Item(2) = PortProxy_Add_connectPort

        Dim PortProxy_Add_listenAddress As New MyCommandItem With
        {
            .Index = 3,
            .DisplayName = "Listen Address",
            .Switch = "listenaddress=",
            .InputControlType = InputControlTypeEnum.TextBox,
            .AutoQuote = True,
            .ConcatenateTextValueToPrevText = True,
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
            .SyntaxPosition = 10
        }
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(1).SubCommandsCollection.Item(3) = PortProxy_Add_listenAddress

        ' Protocol is the only parameter with a preset TextValue, "tcp", so it starts filled in
        ' even if the user never types into it.
        Dim PortProxy_Add_protocol As New MyCommandItem With
        {
            .Index = 4,
            .DisplayName = "Protocol",
            .Switch = "protocol=",
            .TextValue = "tcp",
            .InputControlType = InputControlTypeEnum.TextBox,
            .AutoQuote = True,
            .ConcatenateTextValueToPrevText = True,
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
            .SyntaxPosition = 11
        }
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(1).SubCommandsCollection.Item(4) = PortProxy_Add_protocol

        ' The help item uses "/?" as its switch and sets IsHelpItem and ExecuteOnDBLClick. It has
        ' no InputControlType and takes the help background colour instead of the group 1 colour.
        Dim NetshInterfacePortProxyAdd_v4tov6_help_item As New MyCommandItem With
            {
                .Index = 5,
                .DisplayName = "Help",
                .Switch = "/?",
                .ExecuteOnDBLClick = True,
                .PermanentBgColor = globalHelpItemBackgroundColoR_,
                .IsHelpItem = True,
                .SyntaxPosition = 12
            }
        ' Slot 5 is the highest index the ReDim above created. A seventh item would need both that
        ' bound and the Count raised.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(1).SubCommandsCollection.Item(5) = NetshInterfacePortProxyAdd_v4tov6_help_item
    End Function
End Module
#End Region

#Region "Netsh Interface PortProxy Add v6tov4"
''' <summary>
''' Same layout as the v4tov6 list, written under entry 2 of the add node's variant array for the
''' IPv6-to-IPv4 variant.
''' </summary>
Module PortProxy_Add_v6tov4
    ''' <summary>
    ''' Matches the v4tov6 initializer step for step. The only differences are that every path goes
    ''' through SubCommandsCollection.Item(2) and that the ParentName and help item variable differ.
    ''' A change to one parameter list has to be repeated by hand in the others.
    ''' </summary>
    Public Function InitializeNetshInterfacePortProxyAddv6tov4Data(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        'create subcommands for Netsh Interface PortProxy Add v6tov4 command
        'subitems: listenport, connectaddress, connectport, listenaddress, protocol, help
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(2).SubCommandsCollection.Count = 6
        ' Six slots, indices 0 to 5, matching the Count of 6 set above. Any array previously held
        ' under entry 2 is replaced.
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(2).SubCommandsCollection.Item(5)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(2).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(2).SubCommandsCollection.IsEndOfBranch = True
        ' Starts with no parameter selected, the same as the other variant lists.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(2).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(2).SubCommandsCollection.ParentName = "Netsh Interface PortProxy Add v6tov4"

        Dim PortProxy_Add_listenPort As New MyCommandItem With
        {
            .Index = 0,
            .DisplayName = "Listen Port",
            .Switch = "listenport=",
            .InputControlType = InputControlTypeEnum.TextBox,
            .AutoQuote = True,
            .IsRequired = True,
            .ConcatenateTextValueToPrevText = True,
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
            .SyntaxPosition = 7
        }
        ' Stored at slot 0 to match Index 0; listen port is again the only required parameter in
        ' this variant.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(2).SubCommandsCollection.Item(0) = PortProxy_Add_listenPort

        Dim PortProxy_Add_connectAddress As New MyCommandItem With
        {
            .Index = 1,
            .DisplayName = "Connect Address",
            .Switch = "connectaddress=",
            .InputControlType = InputControlTypeEnum.TextBox,
            .AutoQuote = True,
            .ConcatenateTextValueToPrevText = True,
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
            .SyntaxPosition = 8
        }
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(2).SubCommandsCollection.Item(1) = PortProxy_Add_connectAddress

        Dim PortProxy_Add_connectPort As New MyCommandItem With
        {
            .Index = 2,
            .DisplayName = "Connect Port",
            .Switch = "connectport=",
            .InputControlType = InputControlTypeEnum.TextBox,
            .AutoQuote = True,
            .ConcatenateTextValueToPrevText = True,
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
            .SyntaxPosition = 9
        }
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(2).SubCommandsCollection.Item(2) = PortProxy_Add_connectPort

        Dim PortProxy_Add_listenAddress As New MyCommandItem With
        {
            .Index = 3,
            .DisplayName = "Listen Address",
            .Switch = "listenaddress=",
            .InputControlType = InputControlTypeEnum.TextBox,
            .AutoQuote = True,
            .ConcatenateTextValueToPrevText = True,
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
            .SyntaxPosition = 10
        }
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(2).SubCommandsCollection.Item(3) = PortProxy_Add_listenAddress

        ' As in the other variants, protocol is prefilled with "tcp" and sits at SyntaxPosition
        ' 11.
        Dim PortProxy_Add_protocol As New MyCommandItem With
        {
            .Index = 4,
            .DisplayName = "Protocol",
            .Switch = "protocol=",
            .TextValue = "tcp",
            .InputControlType = InputControlTypeEnum.TextBox,
            .AutoQuote = True,
            .ConcatenateTextValueToPrevText = True,
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
            .SyntaxPosition = 11
        }
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(2).SubCommandsCollection.Item(4) = PortProxy_Add_protocol

        Dim NetshInterfacePortProxyAdd_v6tov4_help_item As New MyCommandItem With
            {
                .Index = 5,
                .DisplayName = "Help",
                .Switch = "/?",
                .ExecuteOnDBLClick = True,
                .PermanentBgColor = globalHelpItemBackgroundColoR_,
                .IsHelpItem = True,
                .SyntaxPosition = 12
            }
        ' The help item fills slot 5, the last of the six slots allocated for entry 2.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(2).SubCommandsCollection.Item(5) = NetshInterfacePortProxyAdd_v6tov4_help_item
    End Function
End Module
#End Region

#Region "Netsh Interface PortProxy Add v6tov6"
''' <summary>
''' Parameter list for the IPv6-to-IPv6 variant, stored under entry 3 of the add node's variant
''' array.
''' </summary>
Module PortProxy_Add_v6tov6
    ''' <summary>
    ''' Follows the same steps as the other two variant initializers, writing through
    ''' SubCommandsCollection.Item(3). The add node's variant array must already exist when it runs.
    ''' </summary>
    Public Function InitializeNetshInterfacePortProxyAddv6tov6Data(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        'create subcommands for Netsh Interface PortProxy Add v6tov6 command
        'subitems: listenport, connectaddress, connectport, listenaddress, protocol, help
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(3).SubCommandsCollection.Count = 6
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(3).SubCommandsCollection.Item(5)
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(3).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(3).SubCommandsCollection.IsEndOfBranch = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(3).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(3).SubCommandsCollection.ParentName = "Netsh Interface PortProxy Add v6tov6"

        Dim PortProxy_Add_listenPort As New MyCommandItem With
        {
            .Index = 0,
            .DisplayName = "Listen Port",
            .Switch = "listenport=",
            .InputControlType = InputControlTypeEnum.TextBox,
            .AutoQuote = True,
            .IsRequired = True,
            .ConcatenateTextValueToPrevText = True,
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
            .SyntaxPosition = 7
        }
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(3).SubCommandsCollection.Item(0) = PortProxy_Add_listenPort

        ' Here Connect Address is also marked IsRequired. This variant therefore has two required
        ' items, listen port and connect address, while the v4tov6 and v6tov4 lists require only
        ' listen port.
        Dim PortProxy_Add_connectAddress As New MyCommandItem With
        {
            .Index = 1,
            .DisplayName = "Connect Address",
            .Switch = "connectaddress=",
            .InputControlType = InputControlTypeEnum.TextBox,
            .AutoQuote = True,
            .IsRequired = True,
            .ConcatenateTextValueToPrevText = True,
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
            .SyntaxPosition = 8
        }
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(3).SubCommandsCollection.Item(1) = PortProxy_Add_connectAddress

        Dim PortProxy_Add_connectPort As New MyCommandItem With
        {
            .Index = 2,
            .DisplayName = "Connect Port",
            .Switch = "connectport=",
            .InputControlType = InputControlTypeEnum.TextBox,
            .AutoQuote = True,
            .ConcatenateTextValueToPrevText = True,
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
            .SyntaxPosition = 9
        }
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(3).SubCommandsCollection.Item(2) = PortProxy_Add_connectPort

        Dim PortProxy_Add_listenAddress As New MyCommandItem With
        {
            .Index = 3,
            .DisplayName = "Listen Address",
            .Switch = "listenaddress=",
            .InputControlType = InputControlTypeEnum.TextBox,
            .AutoQuote = True,
            .ConcatenateTextValueToPrevText = True,
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
            .SyntaxPosition = 10
        }
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(3).SubCommandsCollection.Item(3) = PortProxy_Add_listenAddress

        ' Same "tcp" default and position 11 as the protocol items of the other variants.
        Dim PortProxy_Add_protocol As New MyCommandItem With
        {
            .Index = 4,
            .DisplayName = "Protocol",
            .Switch = "protocol=",
            .TextValue = "tcp",
            .InputControlType = InputControlTypeEnum.TextBox,
            .AutoQuote = True,
            .ConcatenateTextValueToPrevText = True,
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_,
            .SyntaxPosition = 11
        }
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(3).SubCommandsCollection.Item(4) = PortProxy_Add_protocol

        Dim NetshInterfacePortProxyAdd_v6tov6_help_item As New MyCommandItem With
            {
                .Index = 5,
                .DisplayName = "Help",
                .Switch = "/?",
                .ExecuteOnDBLClick = True,
                .PermanentBgColor = globalHelpItemBackgroundColoR_,
                .IsHelpItem = True,
                .SyntaxPosition = 12
            }
        ' Slot 5 completes the six-item list, keeping it consistent with the Count of 6 and the
        ' ReDim bound of 5.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0). _
            SubCommandsCollection.Item(3).SubCommandsCollection.Item(5) = NetshInterfacePortProxyAdd_v6tov6_help_item
    End Function
End Module
#End Region

#Region "Netsh Interface PortProxy Add Main"
''' <summary>
''' Builds the variant level of the add command, then fills each variant's parameter list in turn.
''' </summary>
Module PortProxy_Add
    ''' <summary>
    ''' The variant array must be allocated before any per-variant initializer is called, because
    ''' each of them writes into the SubCommandsCollection of one of these entries. Each entry is
    ''' labeled right before its initializer runs.
    ''' </summary>
    Public Function InitializeNetshInterfacePortProxyAddData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' New MyCommandItem(4) {} creates five elements, indices 0 to 4: four variants plus help.
        ' Assigning a new array replaces whatever this level held before, so calling the function
        ' again rebuilds the branch from scratch.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.Item = New MyCommandItem(4) {}
        ' Count is kept equal to the five-element array length.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.Count = 5
        ' Set True at this level, unlike the parameter lists below, which set it False. This level
        ' lists alternative variants, and a command uses only one of them.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 leaves no variant selected at the start.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "Netsh Interface PortProxy Add"

        ' Each variant entry gets a display label, a switch word, SyntaxPosition 6 and an Index
        ' equal to its slot. All five entries share position 6 because they compete for the same
        ' place in the command, directly before the parameters at 7 and later.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).DisplayName = "IPv4 to IPv4"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).Switch = "v4tov4"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).Index = 0

        ' Fills the parameter list under entry 0. The same label-then-initialize pattern repeats
        ' for entries 1 to 3.
        InitializeNetshInterfacePortProxyAddv4tov4Data(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).DisplayName = "IPv4 to IPv6"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).Switch = "v4tov6"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).Index = 1

        ' Entry 1's list is built by the PortProxy_Add_v4tov6 module, which writes under this
        ' entry. That is why the array allocation above must already have run.
        InitializeNetshInterfacePortProxyAddv4tov6Data(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).DisplayName = "IPv6 to IPv4"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).Switch = "v6tov4"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).Index = 2

        ' Entry 2 is filled by PortProxy_Add_v6tov4, which writes its six items under this entry.
        InitializeNetshInterfacePortProxyAddv6tov4Data(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).DisplayName = "IPv6 to IPv6"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).Switch = "v6tov6"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.Item(3).Index = 3

        ' Entry 3 is filled by PortProxy_Add_v6tov6, the variant whose list also requires connect
        ' address.
        InitializeNetshInterfacePortProxyAddv6tov6Data(parentIndeX_)

        ' The help entry at slot 4 gets no initializer call, so no parameter list is built beneath
        ' it.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).DisplayName = "Help"
        ' This switch is "?" without a slash, whereas the help items inside each parameter list
        ' use "/?".
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).Switch = "?"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).Index = 4
        ' Only this help entry sets ExecuteOnDBLClick at this level, as the help items in the
        ' parameter lists also do.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8). _
            SubCommandsCollection.Item(0).SubCommandsCollection.Item(4).ExecuteOnDBLClick = True
    End Function
End Module
#End Region
#End Region
