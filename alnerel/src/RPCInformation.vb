Module RPCInformation
    ''' <summary>
    ''' Builds the rpcinfo form: a required operation choice, three values that depend on it, and
    ''' Help. That makes five items with indexes 0 to 4.
    ''' </summary>
    Function InitializeRPCInformationData() As MyCommandItemCollection
        Dim ReturnCommandItemCollection As MyCommandItemCollection
        ReturnCommandItemCollection = New MyCommandItemCollection
        ReturnCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        ReturnCommandItemCollection.IsEndOfBranch = True 'This is anend of branch.
        ReturnCommandItemCollection.CurrentlySelectedItemIndex = -1

        Dim Item As MyCommandItem
        Item = New MyCommandItem
        Dim ItemCount As Integer = -1
        Dim SyntaxPositionCount As Integer
        ' Same shared counter step as the other lists. Example: from 20 it becomes 21, and the
        ' five items get positions 22 to 26.
        globalNextSyntaxPosition_ += 1
        SyntaxPositionCount = globalNextSyntaxPosition_

        'SYNOPSIS
        'rpcinfo [ -l ] [ -s ] [ host ]
        'rpcinfo -b program
        'rpcinfo -p [ -t | -u ] [ host ]
        'rpcinfo [ -m | -n port ] -t -u program

        'DESCRIPTION
        'rpcinfo makes an RPC call to an RPC server.The first form of the rpcinfo command lists all programs registered with the rpcbind port mapper, all programs playing the verifier and null verifier roles, and all programs responding to the echo procedure if they were registered as multi-mode, on the node designated by host. rpcinfo -l is similar to rpcinfo with no arguments, but uses a long output format.

        'SYNTAX
        '       rpcinfo [-n port] program [version]
        '       rpcinfo -d program version
        '       rpcinfo [-p] [-l] [-s] [-m] [-M max-comm-time] [host]
        'OPTIONS
        '-T netid
        'Specify the network identifier (See rpcbind(1M)).  This option is not supported for IPv6.
        '-d program versionor
        '-delete program version
        'Delete registration for the Remote Procedure Call (RPC) service of the specified program version.  This option can be exercised only by root.
        'host [...]
        'The host to query. Multiple host names may be specified.
        '-l or -list
        'Use a long output format.
        '-m
        'Display statistics for each monitored program version.
        '-M max-comm-time
        'Set the maximum time in seconds that rpcinfo waits for a response from each monitored host, per query. If it does not receive a response from a particular host, that host is omitted from the rpcinfo results in that query. If not set,  default is  8  seconds.
        '-n port
        'Use port port in place of that for the rpcbind(1M)service.  This option is not supported for IPv6.
        '-p
        'Probe the rpcbind(1M) service  on  host  using  version  2 of the  rpcbind  protocol  andlist all RPC programs registered with rpcbind(1M).
        '-s
        'Use a short output format.
        '-T netid or -transport netid
        'Define the network identifier. See rpcbind(1M).  This option is not supported for IPv6.
        '-t
        'Make an RPC call to the procedure  on  host  that  uses  a  TCP connection ( unreliable remote procedure call (TI-RPC)).
        '-u
        'Make    an    RPC    call    to    the    procedure  on  host   which   uses   a User Datagram Protocol (UDP) connection (trivial file transfer protocol (TI-RPC)).
        'version
        'The version number for the specified program.If version is not specified, rpcinfo attempts to call all the registered versions for the specified program.

        'OPERANDS

        'The following  operands  are  supported  program is the program number designated by host. version is the   version   number    for    the    specified    program. NOTES

        'The RPC service must be started before rpcinfo can be used (see rpcbind(1MSEC)).

        'The rpcinfo -p  prog  version  host command may exit with a code of 1 if there is no response from prog version in 90 seconds or less.

        'When using rpcinfo -t , rpcinfo halts on the first error encountered returning the error to the user.

        Item = InitializeMyCommandItem()
        ItemCount += 1
        SyntaxPositionCount += 1
        Item.Index = ItemCount
        Item.DisplayName = "operation"
        ' The four switches added below are the keys used in the dependency policies of the next
        ' three items. Changing one here means changing it there too.
        Item.InputControlType = InputControlTypeEnum.ComboBox
        Item.IsRequired = True
        Item.ForceTextValueColorToSwitchColor = True

        ' Called once with True, True before the first entry, and its result is discarded. Each
        ' later call's result is passed as the index of the next entry.
        IncrementComboIndex(True, True)
        SetComboBoxData(Item.ComboBoxItems, "List all programs registered with the port mapper", "-p", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "Request a response from network nodes that have a specified program", "-b", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "Use Transmission Control Protocol (TCP) to call a program", "-t", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "Use User Datagram Protocol (UDP) to call a program", "-u", IncrementComboIndex(False, False))

        Item.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        Item.SyntaxPosition = SyntaxPositionCount
        ' Index 0 is written directly since ItemCount is 0 at this point.
        ReDim Preserve ReturnCommandItemCollection.Item(0)
        ReturnCommandItemCollection.Item(0) = Item

        Item = InitializeMyCommandItem()
        ItemCount += 1
        SyntaxPositionCount += 1
        Item.Index = ItemCount
        Item.DisplayName = "Node/ computer name"
        ' Lists -p, -t and -u, but not -b.
        Item.DependencyPolicies = "-p^14~24,-t^13~24,-u^13~24"
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = SyntaxPositionCount
        ReDim Preserve ReturnCommandItemCollection.Item(ItemCount)
        ReturnCommandItemCollection.Item(ItemCount) = Item

        Item = InitializeMyCommandItem()
        ItemCount += 1
        SyntaxPositionCount += 1
        Item.Index = ItemCount
        Item.DisplayName = "Program  name"
        ' Lists -b, -t and -u, but not -p.
        Item.DependencyPolicies = "-b^13~24,-t^13~24,-u^13~24"
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = SyntaxPositionCount
        ReDim Preserve ReturnCommandItemCollection.Item(ItemCount)
        ReturnCommandItemCollection.Item(ItemCount) = Item

        Item = InitializeMyCommandItem()
        ItemCount += 1
        SyntaxPositionCount += 1
        Item.Index = ItemCount
        Item.DisplayName = "Program  version"
        ' Lists the same three operations as the program name. Here -t and -u carry ^14 where the
        ' program name uses ^13.
        Item.DependencyPolicies = "-b^13~24,-t^14~24,-u^14~24"
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = SyntaxPositionCount
        ReDim Preserve ReturnCommandItemCollection.Item(ItemCount)
        ReturnCommandItemCollection.Item(ItemCount) = Item

        ' Help stays last, since Count below is taken from its index.
        Dim LastItem As New MyCommandItem
        ItemCount += 1
        SyntaxPositionCount += 1
        LastItem.Index = ItemCount
        LastItem.DisplayName = "Help"
        LastItem.Switch = "/?"
        LastItem.ExecuteOnDBLClick = True
        LastItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        LastItem.IsHelpItem = True
        LastItem.SyntaxPosition = SyntaxPositionCount
        ReDim Preserve ReturnCommandItemCollection.Item(ItemCount)
        ReturnCommandItemCollection.Item(ItemCount) = LastItem

        ' Last index 4, so Count is 5.
        ReturnCommandItemCollection.Count = ItemCount + 1 'Important

        Return ReturnCommandItemCollection
    End Function
End Module
