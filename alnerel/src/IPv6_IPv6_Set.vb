''' <summary>
''' Builds the sixteen child entries of one node in the shared command tree, labelled "Netsh IPv6
''' Set". The node is reached from NetCommandsVirtualListviewTrEE_ through item parentIndeX_ and
''' then child slots 8, 6 and 9. The function allocates that node's item array and sets its
''' collection-level fields. It then fills each slot in turn with a display name, an optional full
''' name, a command-line switch, a syntax position and the slot's own index. Child lists come from
''' two kinds of helper: some return a collection that is stored in the slot's
''' SubCommandsCollection, and others take parentIndeX_ and are called with nothing stored here. The
''' array must be allocated before any slot is written.
''' </summary>
Module IPv6_IPv6_Set
    ''' <summary>
    ''' Works in place on the global tree rather than building a local collection, so parentIndeX_
    ''' is the only thing that varies. It selects the top-level item, and the path below it is fixed
    ''' at slots 8, 6 and 9. The caller must pass an index whose item already has that path, because
    ''' every statement here reaches through it.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPv6IPv6SetData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        'ipv6 subcommand

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item = New MyCommandItem(15) {}
        ' Count is set by hand and must equal the array length. An upper bound of 15 in the New
        ' expression gives slots 0 through 15, which is sixteen elements and matches the Index
        ' values 0 to 15 assigned below. Changing one without the other leaves them out of step.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Count = 16
        ' Belongs to the collection as a whole, not to any one entry, so it is set once here
        ' before the entries are filled.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside the slot range 0 to 15, so when this method finishes the selection index
        ' names none of the sixteen entries filled below.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.CurrentlySelectedItemIndex = -1

        ' The label for this level as a whole. Each entry's own DisplayName and FullName are set
        ' separately below.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.ParentName = "Netsh IPv6 Set"

        'Address
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).DisplayName = "Address"
        ' FullName is the longer label beside the short DisplayName. Mobility, State, Help and
        ' locality are the only entries at this level that get no FullName in this method.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).FullName = "IP Address"
        ' Switch holds the literal token for the entry. Here it is the display name in lower case.
        ' That is not true for every entry: Dyn port range uses dynamicportrange and Help uses a
        ' question mark.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).Switch = "address"
        ' All sixteen entries at this level get SyntaxPosition 6, so the siblings share a single
        ' position. Any new entry added beside them should use 6 as well.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).SyntaxPosition = 6
        ' Index repeats the slot number: slot 0 holds 0, and so on up to slot 15 holding 15.
        ' Moving an entry to another slot means changing both its Item number and this value.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(0).Index = 0

        'ipv6 set address
        IPv6_IPv6_Set_Address.InitializeNetshInterfaceIPv6IPv6SetAddressData(parentIndeX_)

        'ipv6 set global
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).DisplayName = "Global"
        ' Full name shown for the global entry; its switch and index follow the same pattern as
        ' Address.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).FullName = "Global Configuration"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).Switch = "global"
        ' Same position 6 as every sibling, so choosing Global fills the same place a choice of
        ' Address would.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SyntaxPosition = 6
        ' Slot 1, Index 1; the helper call below does not use this value.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).Index = 1

        ' Unlike the Address helper, this one takes no arguments and returns a collection. That
        ' collection replaces slot 1's SubCommandsCollection outright, so anything already held
        ' there would be lost. The helper never receives parentIndeX_.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection = IPv6_IPv6_Set_Global.InitializeNetshInterfaceIPv6IPv6SetGlobalData()



        'ipv6 set interface
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(2).DisplayName = "Interface"
        ' Full name for the interface entry; the shorter DisplayName above is what distinguishes
        ' it from Sub-interface at slot 9.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(2).FullName = "Interface Configuration Parameters"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(2).Switch = "interface"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(2).SyntaxPosition = 6
        ' Slot 2, Index 2, kept equal like every other entry.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(2).Index = 2


        ' Same returned-collection pattern as Global. The assignment comes after the label fields,
        ' but none of them depend on it, so the order among these statements could change without
        ' effect.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(2).SubCommandsCollection = IPv6_IPv6_Set_Interface.InitializeNetshInterfaceIPv6IPv6SetInterfaceData()

        'Mobility
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).DisplayName = "Mobility"
        ' Mobility gets a DisplayName and a Switch but no FullName.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).Switch = "mobility"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).SyntaxPosition = 6
        ' Slot 3, Index 3.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).Index = 3
        ' Only three entries at this level set this flag: Mobility here, Help and locality. The
        ' others leave it at whatever default MyCommandItem carries.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(3).ExecuteOnDBLClick = True
        ' Called with parentIndeX_. Any return value is discarded, and this method assigns no
        ' SubCommandsCollection to slot 3, so whatever child list Mobility has is not set in this
        ' method.
        IPv6_IPv6_Set_Mobility.InitializeNetshInterfaceIPv6IPv6SetMobilityData(parentIndeX_)

        'ipv6 set prefixpolicy
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(4).DisplayName = "Prefix policy"
        ' Full name for the prefix-policy entry; its switch below is the single word prefixpolicy
        ' with no space.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(4).FullName = "Prefix Policy Information"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(4).Switch = "prefixpolicy"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(4).SyntaxPosition = 6
        ' Slot 4, Index 4.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(4).Index = 4
        ' Same call-for-effect pattern as Mobility. This method stores no result and assigns no
        ' SubCommandsCollection to slot 4.
        IPv6_IPv6_Set_PrefixPolicy.InitializeNetshInterfaceIPv6IPv6SetPrefixPolicyData(parentIndeX_)

        'Privacy
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).DisplayName = "Privacy"
        ' Full name for Privacy; the entry follows the same shape as the others at this level.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).FullName = "Privacy Configuration Parameters"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).Switch = "privacy"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).SyntaxPosition = 6
        ' Slot 5, Index 5.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(5).Index = 5
        ' Called with parentIndeX_ like the PrefixPolicy helper, with its result unused, so slot 5
        ' has no child collection assigned here.
        IPv6_IPv6_Set_Privacy.InitializeNetshInterfaceIPv6IPv6SetPrivacyData(parentIndeX_)


        'ipv6 set route
        'routeprefix interface [mgmt = { disabled | enabled | yes | no } ] [siteprefixlength = <length>] [publish = { no | age | yes } ] [validlifetime = <length> | infinite] [preferredlifetime = <length> | infinite] [metric = <value> store = { active | persistent } 

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).DisplayName = "Route"
        ' Full name for the route entry. The syntax comment above lists the parameters, but this
        ' method sets none of them itself.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).FullName = "Route Parameters"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).Switch = "route"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).SyntaxPosition = 6
        ' Slot 6, Index 6. This is unrelated to the 6 in SyntaxPosition, which is the same for
        ' every sibling.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(6).Index = 6
        ' Call-for-effect helper taking parentIndeX_. No SubCommandsCollection is assigned to slot
        ' 6 in this method.
        IPv6_IPv6_Set_Route.InitializeNetshInterfaceIPv6IPv6SetRouteData(parentIndeX_)

        'ipv6 set state
        'ipv6 set state [silent | normal | verbose]+ 
        'Sets the state of the IPv6 protocol. 
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(7).DisplayName = "State"
        ' State gets no FullName, only the short label and switch.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(7).Switch = "state"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(7).SyntaxPosition = 6
        ' Slot 7, Index 7.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(7).Index = 7
        ' Last of the helpers here that take parentIndeX_. After it, every remaining entry with
        ' children gets them from a returned collection.
        IPv6_IPv6_Set_State.InitializeNetshInterfaceIPv6IPv6SetStateData(parentIndeX_)

        'ipv6 set dnsserver
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(8).DisplayName = "DNS server"
        ' Full name for DNS server. The display name has a space, but the switch below is the
        ' single token dnsserver.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(8).FullName = "DNS server mode and addresses"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(8).Switch = "dnsserver"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(8).SyntaxPosition = 6
        ' Slot 8, Index 8.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(8).Index = 8

        ' The returned collection becomes slot 8's children, replacing any collection already held
        ' there.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(8).SubCommandsCollection = IPv6_IPv6_Set_DNSServer.InitializeNetshInterfaceIPv6IPv6SetDNSServerData()

        'ipv6 set subinterface

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(9).DisplayName = "Sub-interface"
        ' Full name for Sub-interface. The hyphen appears only in the display name; the switch is
        ' subinterface.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(9).FullName = "Subinterface Configuration Parameters"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(9).Switch = "subinterface"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(9).SyntaxPosition = 6
        ' Slot 9, Index 9.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(9).Index = 9
        ' Returned-collection pattern again: the no-argument helper's result becomes slot 9's
        ' SubCommandsCollection.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(9).SubCommandsCollection = IPv6_IPv6_Set_SubInterface.InitializeNetshInterfaceIPv6IPv6SetSubInterfaceData()

        'ipv6 set neighbors
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(10).DisplayName = "Neighbors"
        ' The full name is singular while the display name and switch are plural; only the switch
        ' text is the command token.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(10).FullName = "Neighbor Address"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(10).Switch = "neighbors"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(10).SyntaxPosition = 6
        ' Slot 10, Index 10.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(10).Index = 10
        ' Neighbors gets its child list from the returned collection, the same way as DNS server
        ' and Sub-interface.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(10).SubCommandsCollection = IPv6_IPv6_Set_Neighbors.InitializeNetshInterfaceIPv6IPv6SetNeighborsData()

        ' ipv6 set dyn
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(11).DisplayName = "Dyn port range"
        ' Full name for the dynamic port range entry. The display name is abbreviated, but the
        ' switch below is spelled out in full.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(11).FullName = "Dynamic Port Range"
        ' This switch is the one entry at this level whose text differs from its lower-cased
        ' display name, beyond dropping a space or hyphen.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(11).Switch = "dynamicportrange"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(11).SyntaxPosition = 6
        ' Slot 11, Index 11.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(11).Index = 11
        ' Returned collection replaces slot 11's children.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(11).SubCommandsCollection = IPv6_IPv6_Set_DynPortRange.InitializeNetshInterfaceIPv6IPv6SetDynPortRangeData()

        'ipv6 set compartment
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(12).DisplayName = "Compartment"
        ' Full name for Compartment, following the configuration-parameters wording used by
        ' Interface and Privacy.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(12).FullName = "Compartment Configuration Parameters"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(12).Switch = "compartment"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(12).SyntaxPosition = 6
        ' Slot 12, Index 12.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(12).Index = 12
        ' Returned-collection pattern; no parentIndeX_ reaches this helper.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(12).SubCommandsCollection = IPv6_IPv6_Set_Compartment.InitializeNetshInterfaceIPv6IPv6SetCompartmentData()


        'ipv6 set teredo
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(13).DisplayName = "Teredo"
        ' Full name for Teredo; this entry follows the same shape as its neighbours.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(13).FullName = "Teredo State"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(13).Switch = "teredo"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(13).SyntaxPosition = 6
        ' Slot 13, Index 13.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(13).Index = 13
        ' Last returned collection at this level. The two entries after it get no
        ' SubCommandsCollection assigned here.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(13).SubCommandsCollection = IPv6_IPv6_Set_Teredo.InitializeNetshInterfaceIPv6IPv6SetTeredoData()

        'ipv6 set -help -?
        'set ? 
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(14).DisplayName = "Help"
        ' Help uses a question mark as its switch rather than a word. Along with locality, it is
        ' one of two trailing entries that set no FullName and no child collection in this method.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(14).Switch = "?"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(14).SyntaxPosition = 6
        ' Slot 14, Index 14.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(14).Index = 14
        ' Second of the three entries here with the double-click flag; Mobility is the other one
        ' earlier in the list.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(14).ExecuteOnDBLClick = True

        'ipv6 set -help -? locality
        'ipv6 -set locality ? 
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(15).DisplayName = "locality"
        ' locality fills slot 15, the last of the sixteen. A further entry would need both the
        ' array bound in the New expression and Count raised, or its Item access would fall
        ' outside the array.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(15).Switch = "locality"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(15).SyntaxPosition = 6
        ' Slot 15, Index 15, which completes the run of indices 0 to 15 that matches Count.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(15).Index = 15
        ' Third and final entry with the double-click flag, set like Help's; the method ends
        ' without touching the collection-level fields again.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SubCommandsCollection.Item(15).ExecuteOnDBLClick = True


    End Function

End Module
