Module Netsh_Interface_IP_Set_Global


    ''' <summary>
    ''' Builds the item list for the global IP settings command: four text fields, twelve drop-down
    ''' lists and a help entry. None of them sets IsRequired, so each keeps the starting value from
    ''' InitializeMyCommandItem.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPSetGlobalData() As MyCommandItemCollection
        ' As in the port range list, Nothing leaves Item empty and Count at zero until the final
        ' line sets it.
        InitializeNetshInterfaceIPSetGlobalData = Nothing

        InitializeNetshInterfaceIPSetGlobalData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshInterfaceIPSetGlobalData.IsEndOfBranch = True
        ' -1 stands for no selection, since the first item gets index 0.
        InitializeNetshInterfaceIPSetGlobalData.CurrentlySelectedItemIndex = -1

        Dim i As New MyCommandItem
        Dim index As Integer = -1
        ' Raised before each item, so Hop Limit gets 6, ICMP Redirects 10, Store 20, Address Mask
        ' Reply 21 and Help 22.
        Dim Position As Integer = 5 'this is the syntax position where the command switch will be written out
        'this item will be the same for any MyCommand set... just the Item and syntax definitions will be different
        i = InitializeMyCommandItem() : index = index + 1 : Position = Position + 1
        'InitializeMyCommandItem() initializes variables to starting values. So this means
        'we can initialize only the variables that we need for this particular command.
        'If we don't want multiple interfaces, then we basically don't need to initialize them.
        'We really only need to initialize what we want to change from the initial values.
        With i
            'DefaultCurHopLimit= >=0
            'Sets the current hop limit for outgoing packets.
            'The default value is 128. Must be a nonnegative integer.
            .DisplayName = "Hop Limit"
            ' The trailing = leaves room for the value to follow directly, as in
            ' defaultcurhoplimit=64.
            .Switch = "defaultcurhoplimit="
            ' Index and SyntaxPosition both come from running counters. Moving a block therefore
            ' renumbers that block and every block after it.
            .Index = index
            ' Unlike the other text fields, this uses the literal 1. It will not follow
            ' InputContolTypeEnum if the enum's members are renumbered.
            .InputControlType = InputControlTypeEnum.TextBox 'textbox control type
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = Position
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        ' Grows Item by one so its upper bound always equals index. The slot written must be the
        ' one just added.
        ReDim Preserve InitializeNetshInterfaceIPSetGlobalData.Item(index)
        InitializeNetshInterfaceIPSetGlobalData.Item(index) = i

        'new item

        i = InitializeMyCommandItem() : index = index + 1 : Position = Position + 1

        With i
            'NeighborCacheLimit= >=0
            'Sets the maximum size, in kilobytes (KB), that each interface reserves for the IPv4 address resolution cache
            'and the IPv6 neighbor discovery cache.
            'On Windows Server 2008, the default size is calculated based on the memory size of the computer.
            'The default value on Windows Vista is 64.
            'Higher values for this parameter might improve the stability and performance of the TCP/IP transport.
            .DisplayName = "Neighbor Cache Limit"
            .Switch = "neighborcachelimit="
            .Index = index
            ' The three size fields share one layout and differ only in DisplayName and Switch, so
            ' a new size field can copy this block along with its counter line.
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = Position
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        ReDim Preserve InitializeNetshInterfaceIPSetGlobalData.Item(index)
        InitializeNetshInterfaceIPSetGlobalData.Item(index) = i

        i = InitializeMyCommandItem() : index = index + 1 : Position = Position + 1

        With i
            'RouteCacheLimit= >=0
            'Sets the maximum size, in kilobytes (KB), that each interface reserves for the IPv4 routing cache 
            'and the IPv6 router and redirect cache.The default value on Windows Vista is 64.Higher  
            'values for this parameter might improve the stability and performance of the TCP/IP transport.
            .DisplayName = "Route Cache Limit"
            ' Route Cache Limit lands at position 8, between Neighbor Cache Limit at 7 and
            ' Re-assembly Limit at 9.
            .Switch = "routecachelimit="
            .Index = index
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = Position
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        ReDim Preserve InitializeNetshInterfaceIPSetGlobalData.Item(index)
        InitializeNetshInterfaceIPSetGlobalData.Item(index) = i

        i = InitializeMyCommandItem() : index = index + 1 : Position = Position + 1

        With i
            'ReassemblyLimit= >=0
            'Sets the maximum size, in kilobytes (KB), that each interface reserves for reassembling packets. 
            'The default value on Windows Vista is 256. Higher values for this parameter might improve the
            'performance of the  TCP/IP transport.
            .DisplayName = "Re-assembly Limit"
            .Switch = "reassemblylimit="
            .Index = index
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = Position
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        ReDim Preserve InitializeNetshInterfaceIPSetGlobalData.Item(index)
        InitializeNetshInterfaceIPSetGlobalData.Item(index) = i
        i = InitializeMyCommandItem() : index = index + 1 : Position = Position + 1

        With i
            'ICMPRedirects=(enabled disabled)
            .DisplayName = "ICMP Redirects"
            ' ICMP Redirects, at position 10, is the first drop-down. Every field before it is
            ' free text.
            .Switch = "icmpredirects="
            .Index = index
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Upper bound 1 gives two slots. Count 2 and the two DisplayName and Switch pairs
            ' below must all agree.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            ' Resets the combo index. Each following line takes its index from a fresh call, so
            ' DisplayName and Switch lines must stay in pairs and in this order.
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = Position
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        ReDim Preserve InitializeNetshInterfaceIPSetGlobalData.Item(index)
        InitializeNetshInterfaceIPSetGlobalData.Item(index) = i

        i = InitializeMyCommandItem() : index = index + 1 : Position = Position + 1

        With i
            'SourceRoutingBehavior=(drop | forward | dontforward)
            'Sets the default action for the received IPv4 and IPv6 packets that have the source routing option in the header.
            'Following are the possible settings:
            '  ¦ Drop               Drops the packets
            '  ¦ Forward            Forwards the packets to all interfaces.
            '  ¦ Dont forward       Defers to the forwarding setting on the receiving interface.
            .DisplayName = "Source Routing Behavior"
            .Switch = "sourceroutingbehavior="
            .Index = index
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Upper bound 2 gives three slots for the three source routing choices. Adding a
            ' choice means raising the bound and Count and adding one more pair.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
            .ComboBoxItems.Count = 3
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Drop"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "drop"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Forward"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "forward"
            ' DisplayName and Switch are separate fields, so the list can show Dont forward while
            ' the switch value stays dontforward with no space.
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Dont forward"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "dontforward"
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = Position
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        ReDim Preserve InitializeNetshInterfaceIPSetGlobalData.Item(index)
        InitializeNetshInterfaceIPSetGlobalData.Item(index) = i

        i = InitializeMyCommandItem() : index = index + 1 : Position = Position + 1

        With i
            'TaskOffload=(enabled disabled)
            'Controls whether TCP/IP uses task offload, which allows the TCP/IP protocol stack to offload TCP/IP
            'tasks to a network interface card. The enabled setting allows network interface cards to indicate 
            'their offload capabilities. For optimal performance, this setting is recommended. 
            'The disabled setting blocks the indication that indicates the network interface card offload capabilities
            'from being indicated to the TCP/IP layer.
            '  ¦ Enabled        Enables task offload.
            '   ¦Disabled       Disables task offload.
            .DisplayName = "Task Off-load"
            .Switch = "taskoffload="
            .Index = index
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Enabled takes slot 0 and Disabled slot 1, the same order as every other on/off list
            ' in this command.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = Position
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With

        ReDim Preserve InitializeNetshInterfaceIPSetGlobalData.Item(index)
        InitializeNetshInterfaceIPSetGlobalData.Item(index) = i

        i = InitializeMyCommandItem() : index = index + 1 : Position = Position + 1

        With i
            'MediaSense=(enabled disabled)
            'Controls whether the TCP/IP transport registers for media sense events.
            'By default, the TCP/IP transport does not register for media sense events.
            '  ¦  Enabled        Enables media sense events.
            '   ¦  Disabled     Disables media sense events.
            .DisplayName = "Media Sense"
            .Switch = "mediasense="
            .Index = index
            .InputControlType = InputControlTypeEnum.ComboBox
            ' This uses the same two-slot layout as Task Off-load. Changing the number of choices
            ' here also means changing Count on the next line.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = Position
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With

        ReDim Preserve InitializeNetshInterfaceIPSetGlobalData.Item(index)
        InitializeNetshInterfaceIPSetGlobalData.Item(index) = i

        i = InitializeMyCommandItem() : index = index + 1 : Position = Position + 1

        With i
            'MediaSenseEventLog=(enabled disabled)
            'Enables or disables media sense events logging in Event Viewer.
            '  ¦  Enabled        Enables media sense events logging.
            '   ¦  Disabled     Disables media sense events logging.
            .DisplayName = "Media Sense Event Log"
            .Switch = "mediasenseeventlog="
            .Index = index
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            ' The values enabled and disabled repeat across many lists. Only the switch name above
            ' decides which setting they apply to.
            .ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = Position
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With

        ReDim Preserve InitializeNetshInterfaceIPSetGlobalData.Item(index)
        InitializeNetshInterfaceIPSetGlobalData.Item(index) = i

        i = InitializeMyCommandItem() : index = index + 1 : Position = Position + 1

        With i
            'MldLevel=(none sendonly all)
            'Controls support for sending and receiving multicast packets. IP multicast is enabled for all network
            'interface cards by default on Windows Vista and Windows Server 2008.
            '  ¦  none            No sending or receiving of mulitcast packets
            '   ¦  sendonly     Multicast packets can be sent but not received.
            '    ¦ all            Multicast packets can be sent as well as received.
            .DisplayName = "Multicast Support Level"
            ' The switch text mldlevel= is what gets placed at position 15; the label Multicast
            ' Support Level is only shown to the user.
            .Switch = "mldlevel="
            .Index = index
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Three slots hold none at 0, sendonly at 1 and all at 2. The bound 2 and Count 3 must
            ' change together.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
            .ComboBoxItems.Count = 3
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "No sending or recieving of mulitcast packets"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "none"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Multicast packets can be sent but not received"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "sendonly"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Multicast packets can be sent as well as received"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "all"
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = Position
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With

        ReDim Preserve InitializeNetshInterfaceIPSetGlobalData.Item(index)
        InitializeNetshInterfaceIPSetGlobalData.Item(index) = i

        i = InitializeMyCommandItem() : index = index + 1 : Position = Position + 1

        With i
            'MldVersion=(version1 version2 version3)
            'Designates the latest version of IP multicast that the computer supports (IPv4 or IPv6).
            'By default, MldVersion is set to version3 and IPv4 multicast is bound to IPv6.
            'If the protocols are bound, IPv6 multicast uses the MldVersion parameter instead of its own version.
            '  ¦  version1        Version 1 of Multicast Listener Discovery (MLD) is supported, as defined in RFC 2710.
            '   ¦  version2     Version 2 of MLD is supported, as defined in RFC 3376.
            '    ¦ version3     Version 3 of MLD is supported, as defined in RFC 3810.
            .DisplayName = "Maximum MLD Version Supported By Host"
            .Switch = "mldversion="
            .Index = index
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Versions 1 to 3 sit in slots 0 to 2, so each slot number is one less than its
            ' version number.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
            .ComboBoxItems.Count = 3
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Version 1"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "version1"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Version 2"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "version2"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Version 3"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "version3"
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = Position
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With

        ReDim Preserve InitializeNetshInterfaceIPSetGlobalData.Item(index)
        InitializeNetshInterfaceIPSetGlobalData.Item(index) = i

        i = InitializeMyCommandItem() : index = index + 1 : Position = Position + 1

        With i
            'MulticastForwarding=(enabled disabled)
            'If enabled , specifies that calculated route entries to resolved multicast destinations will be
            'forwarded to interfaces if the multicast routing software is active on those interfaces.
            'Otherwise, the entries will not be forwarded.
            'Also see group forwardedfragments parameter.
            '  ¦  enabled         Enables multicast forwarding
            '   ¦  disabled      Disables multicast forwarding.
            .DisplayName = "Multicast Forwarding"
            .Switch = "multicastforwarding="
            .Index = index
            .InputControlType = InputControlTypeEnum.ComboBox
            ' A new array is assigned here rather than resized, so no entries carry over from an
            ' earlier assignment to ComboBoxItems.Item.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = Position
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With

        ReDim Preserve InitializeNetshInterfaceIPSetGlobalData.Item(index)
        InitializeNetshInterfaceIPSetGlobalData.Item(index) = i

        i = InitializeMyCommandItem() : index = index + 1 : Position = Position + 1

        With i
            'GroupForwardedFragments=(enabled disabled)
            'Specifies whether forwarded multicast fragments will be grouped or processed individually, 
            'as for nonmulticast traffic. The default value is disabled.
            '  ¦  enabled         The forwarded multicast packet fragments will be grouped and forwarded at the same time.
            '   ¦  disabled      The forwarded multicast packet fragments will be forwarded individually
            .DisplayName = "Group Forwarded Fragments"
            .Switch = "groupforwardedfragments="
            .Index = index
            .InputControlType = InputControlTypeEnum.ComboBox
            ' This is another two-slot on/off list. Its reset call must stay before the first
            ' DisplayName line, as in the lists above.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = Position
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With

        ReDim Preserve InitializeNetshInterfaceIPSetGlobalData.Item(index)
        InitializeNetshInterfaceIPSetGlobalData.Item(index) = i

        i = InitializeMyCommandItem() : index = index + 1 : Position = Position + 1

        With i
            'RandomizeIdentifiers=(enabled disabled)
            'Specifies whether to randomize the value for the IP header Identifier field.
            'The default value for RandomizeIdentifiers is enabled.
            '  ¦  enabled         The IP header Identifier field is randomized.
            '   ¦  disabled      The IP header Identifier field is not randomized.
            .DisplayName = "Randomize Identifiers"
            .Switch = "randomizeidentifiers="
            .Index = index
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Randomize Identifiers is at position 19, the last on/off list before Store.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = Position
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With

        ReDim Preserve InitializeNetshInterfaceIPSetGlobalData.Item(index)
        InitializeNetshInterfaceIPSetGlobalData.Item(index) = i

        i = InitializeMyCommandItem() : index = index + 1 : Position = Position + 1

        With i
            'Store=(Active | Persistent)
            'Updates only the active configuration. By default, the Store option is active.
            'Otherwise no setting will be modified.
            '  ¦ Active     Specifies that the new setting is loaded into active memory. 
            'The address will disappear on
            '   the next boot.
            '  ¦ Persistent Specifies that the new setting is stored as part of the persistent router configuration and
            '  also loaded into active memory. The address will be persistent.
            .Index = index
            .DisplayName = "Store"
            ' Store sits between Randomize Identifiers and Address Mask Reply, so store= gets
            ' position 20, ahead of addressmaskreply= at 21.
            .Switch = "store="
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Address will disappear on next boot"
            ' The switch values active and persistent are the same as in the port range command's
            ' Store list, in the same slots 0 and 1.
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Address will be persistent "
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = Position
        End With

        ReDim Preserve InitializeNetshInterfaceIPSetGlobalData.Item(index)
        InitializeNetshInterfaceIPSetGlobalData.Item(index) = i

        i = InitializeMyCommandItem() : index = index + 1 : Position = Position + 1

        With i
            'AddressMaskReply=(enabled disabled)
            'Controls whether this computer will respond to an ICMP address mask request for use in diskless
            'booting. The default value is disabled.
            '  ¦  enabled          The computer will respond to an ICMP address mask request.
            '   ¦  disabled       The computer will not respond to an ICMP address mask request.
            .DisplayName = "Address Mask Reply"
            .Switch = "addressmaskreply="
            .Index = index
            .InputControlType = InputControlTypeEnum.ComboBox
            ' This is the last field before Help, and its position of 21 is the highest any field
            ' reaches in this list.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = Position
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With

        ReDim Preserve InitializeNetshInterfaceIPSetGlobalData.Item(index)
        InitializeNetshInterfaceIPSetGlobalData.Item(index) = i

        ' As in the port range list, the help item starts from New, so fields not set below keep
        ' the type's defaults rather than InitializeMyCommandItem's.
        Dim n As New MyCommandItem

        'help item
        index = index + 1 : Position = Position + 1
        With n
            ' Help gets index 16 and position 22, which makes the Count set below 17.
            .Index = index
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = Position
        End With
        ReDim Preserve InitializeNetshInterfaceIPSetGlobalData.Item(index)
        InitializeNetshInterfaceIPSetGlobalData.Item(index) = n
        'end of help item

        InitializeNetshInterfaceIPSetGlobalData.Count = index + 1

    End Function

End Module
