''' <summary>
''' Builds the twelve-entry menu of subcommands shown under "Netsh RemoteAccess Set". Each entry
''' carries a label, a description, the netsh keyword it adds and syntax position 6, and all but
''' Help get a child collection from a separate builder function. These builders run right away
''' while the menu is filled in. From Client onward, the shared counter globalNextSyntaxPosition_ is
''' put back to 6 before each builder, so a builder that advances it starts from the same base
''' instead of from where the previous one left it. Only the chosen entry's data is extracted,
''' unlike the leaf lists beneath it.
''' </summary>
Module RemoteAccess_RemoteAccess_Set
    Function InitializeNetshRemoteAccessRemoteAccessSetData() As MyCommandItemCollection
        Dim MyReturnedCommandCollection As New MyCommandItemCollection
        ' ReDim Item(11) yields twelve slots, 0 to 11, which must agree with the Count set next;
        ' every entry below is written by literal index, so adding one means raising both numbers
        ' and the new entry's Index together.
        ReDim MyReturnedCommandCollection.Item(11)
        MyReturnedCommandCollection.Count = 12
        ' True here, the reverse of the leaf collections, so only the subcommand the user picks
        ' contributes its data rather than every entry in this list.
        MyReturnedCommandCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 matches none of the valid indices 0 to 11, so no entry counts as selected when the
        ' collection is first returned.
        MyReturnedCommandCollection.CurrentlySelectedItemIndex = -1
        MyReturnedCommandCollection.ParentName = "Netsh RemoteAccess Set"

        MyReturnedCommandCollection.Item(0).DisplayName = "Tracing"
        MyReturnedCommandCollection.Item(0).FullName = "Enable or disable extended tracing for the given component"
        MyReturnedCommandCollection.Item(0).Switch = "tracing"
        ' Every entry at this level sits at position 6; child lists place their parameters from 7
        ' upward, as the User builder's fixed positions 7 to 11 show.
        MyReturnedCommandCollection.Item(0).SyntaxPosition = 6
        MyReturnedCommandCollection.Item(0).Index = 0
        ' The child collection is built during this call, not when the entry is later opened, so
        ' building this menu runs every child builder in turn.
        MyReturnedCommandCollection.Item(0).SubCommandsCollection = InitializeNetshRemoteAccessRemoteAccessSetTracingData()

        MyReturnedCommandCollection.Item(1).DisplayName = "Auth mode"
        MyReturnedCommandCollection.Item(1).FullName = "Authentication Mode"
        MyReturnedCommandCollection.Item(1).Switch = "authmode"
        MyReturnedCommandCollection.Item(1).SyntaxPosition = 6
        MyReturnedCommandCollection.Item(1).Index = 1
        MyReturnedCommandCollection.Item(1).SubCommandsCollection = InitializeNetshRemoteAccessRemoteAccessSetAuthModeData()

        MyReturnedCommandCollection.Item(2).DisplayName = "User"
        MyReturnedCommandCollection.Item(2).FullName = "Remote Access Properties of a User"
        MyReturnedCommandCollection.Item(2).Switch = "user"
        MyReturnedCommandCollection.Item(2).SyntaxPosition = 6
        MyReturnedCommandCollection.Item(2).Index = 2
        ' The User builder uses fixed positions and neither reads nor changes
        ' globalNextSyntaxPosition_.
        MyReturnedCommandCollection.Item(2).SubCommandsCollection = InitializeNetshRemoteAccessRemoteAccessSetUserData()

        ' Resets the shared counter to this level's position before the next builder runs;
        ' builders such as Type start at counter + 1, so without the reset their parameters would
        ' land after whatever positions an earlier builder consumed.
        globalNextSyntaxPosition_ = 6
        MyReturnedCommandCollection.Item(3).DisplayName = "Client"
        MyReturnedCommandCollection.Item(3).FullName = "Reset Statistics or Disconnect a Remote Access Client"
        MyReturnedCommandCollection.Item(3).Switch = "client"
        MyReturnedCommandCollection.Item(3).SyntaxPosition = 6
        MyReturnedCommandCollection.Item(3).Index = 3
        MyReturnedCommandCollection.Item(3).SubCommandsCollection = InitializeNetshRemoteAccessRemoteAccessSetClientData()

        globalNextSyntaxPosition_ = 6
        MyReturnedCommandCollection.Item(4).DisplayName = "Configuraton"
        MyReturnedCommandCollection.Item(4).FullName = "Enable or disable the Remote Access Server"
        MyReturnedCommandCollection.Item(4).Switch = "conf"
        MyReturnedCommandCollection.Item(4).SyntaxPosition = 6
        MyReturnedCommandCollection.Item(4).Index = 4
        MyReturnedCommandCollection.Item(4).SubCommandsCollection = InitializeNetshRemoteAccessRemoteAccessSetConfiguratonData()

        globalNextSyntaxPosition_ = 6
        MyReturnedCommandCollection.Item(5).DisplayName = "Port status"
        MyReturnedCommandCollection.Item(5).FullName = "Reset Statistics Information of RAS Ports"
        MyReturnedCommandCollection.Item(5).Switch = "portstatus"
        MyReturnedCommandCollection.Item(5).SyntaxPosition = 6
        MyReturnedCommandCollection.Item(5).Index = 5
        ' Port status is the only entry besides Help flagged to execute on double-click, and it
        ' still carries its own parameter list.
        MyReturnedCommandCollection.Item(5).ExecuteOnDBLClick = True
        MyReturnedCommandCollection.Item(5).SubCommandsCollection = InitializeNetshRemoteAccessRemoteAccessSetPortStatusData()

        globalNextSyntaxPosition_ = 6
        MyReturnedCommandCollection.Item(6).DisplayName = "Type"
        MyReturnedCommandCollection.Item(6).FullName = "Router and RAS Functionalities of the Computer"
        MyReturnedCommandCollection.Item(6).Switch = "type"
        MyReturnedCommandCollection.Item(6).SyntaxPosition = 6
        MyReturnedCommandCollection.Item(6).Index = 6
        ' With the counter at 6, the Type builder raises it to 7, gives its three parameters
        ' positions 8, 9 and 10 and its Help entry 11, and returns with the counter still at 7;
        ' the next reset brings it back to 6.
        MyReturnedCommandCollection.Item(6).SubCommandsCollection = InitializeNetshRemoteAccessRemoteAccessSetTypeData()

        globalNextSyntaxPosition_ = 6
        MyReturnedCommandCollection.Item(7).DisplayName = "IKEv2 connection"
        MyReturnedCommandCollection.Item(7).Switch = "ikev2connection"
        MyReturnedCommandCollection.Item(7).SyntaxPosition = 6
        MyReturnedCommandCollection.Item(7).Index = 7
        MyReturnedCommandCollection.Item(7).SubCommandsCollection = InitializeNetshRemoteAccessRemoteAccessSetIKEv2ConnectionData()

        globalNextSyntaxPosition_ = 6
        MyReturnedCommandCollection.Item(8).DisplayName = "IKEv2 SA expiry"
        MyReturnedCommandCollection.Item(8).Switch = "ikev2saexpiry"
        MyReturnedCommandCollection.Item(8).SyntaxPosition = 6
        MyReturnedCommandCollection.Item(8).Index = 8
        MyReturnedCommandCollection.Item(8).SubCommandsCollection = InitializeNetshRemoteAccessRemoteAccessSetIKEv2SAExpiryData()

        globalNextSyntaxPosition_ = 6
        MyReturnedCommandCollection.Item(9).DisplayName = "SSTP-SSL cert"
        MyReturnedCommandCollection.Item(9).FullName = "SSTP-SSL certificate"
        MyReturnedCommandCollection.Item(9).Switch = "sstp-ssl-cert"
        MyReturnedCommandCollection.Item(9).SyntaxPosition = 6
        MyReturnedCommandCollection.Item(9).Index = 9
        MyReturnedCommandCollection.Item(9).SubCommandsCollection = InitializeNetshRemoteAccessRemoteAccessSetSSTPSSLCertificateData()

        globalNextSyntaxPosition_ = 6
        MyReturnedCommandCollection.Item(10).DisplayName = "WAN ports"
        MyReturnedCommandCollection.Item(10).Switch = "wanports"
        MyReturnedCommandCollection.Item(10).SyntaxPosition = 6
        MyReturnedCommandCollection.Item(10).Index = 10
        ' This is the last reset. Help calls no builder, so this function returns with the counter
        ' wherever the WAN ports builder leaves it.
        MyReturnedCommandCollection.Item(10).SubCommandsCollection = InitializeNetshRemoteAccessRemoteAccessSetWANPortsData()

        ' Help is the only entry at this level without a SubCommandsCollection, and it is flagged
        ' to execute on double-click.
        MyReturnedCommandCollection.Item(11).DisplayName = "Help"
        MyReturnedCommandCollection.Item(11).Switch = "?"
        MyReturnedCommandCollection.Item(11).SyntaxPosition = 6
        MyReturnedCommandCollection.Item(11).Index = 11
        MyReturnedCommandCollection.Item(11).ExecuteOnDBLClick = True

        ' Count and the array length both equal 12 at this point.
        Return MyReturnedCommandCollection
    End Function
End Module
