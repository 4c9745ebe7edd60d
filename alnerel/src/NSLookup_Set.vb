''' <summary>
''' Builds the menu tree for the nslookup "set" command as a flat collection of 27 entries, each
''' holding a label, a description, the keyword to emit and its place in the command syntax. On/off
''' options such as "debug" or "novc" are leaves that are marked to run on double-click. Options
''' whose keyword ends in "=" instead hang a sub-collection, built by a sibling module, that
''' supplies the value following the keyword. The whole tree, sub-collections included, is rebuilt
''' on every call. Entries are listed alphabetically by label, and each entry's Index matches its
''' array slot.
''' </summary>
Module NSLookup_Set
    ''' <summary>
    ''' Syntax positions under "set": the option switch follows "set" (2), its value follows the
    ''' switch.
    ''' </summary>
    Public Enum SyntaxPositionConst
        ''' <summary>
        ''' Every top-level entry below uses this slot. The value items built by the sibling modules
        ''' use ParameterPosition, one slot further on.
        ''' </summary>
        SwitchPosition = 3
        ParameterPosition = 4
    End Enum



    ''' <summary>
    ''' Returns a new collection on each call. The sub-collection builders run again each time too,
    ''' and each builder shown here allocates a fresh collection of its own.
    ''' </summary>
    Public Function InitializeNSLookupSetData() As MyCommandItemCollection

        Dim MyCommandItemCollectionWk As New MyCommandItemCollection

        '----------------------------------------------------------------

        ReDim MyCommandItemCollectionWk.Item(26)

        ' ReDim takes an upper bound, so Item(26) gives 27 slots, indices 0 to 26. Count must stay
        ' equal to that length, so change both together when an option is added or removed, or the
        ' last entry falls outside the array.
        MyCommandItemCollectionWk.Count = 27
        ' This is True at this top level, while every single-item value collection built below
        ' sets it False.
        MyCommandItemCollectionWk.ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside the valid slots 0 to 26, so at first no entry is referenced.
        MyCommandItemCollectionWk.CurrentlySelectedItemIndex = -1
        With MyCommandItemCollectionWk

            .Item(0).DisplayName = "All"
            .Item(0).FullName = "print options, current server and host"
            .Item(0).Switch = "all"
            .Item(0).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            ' Index repeats the array slot. Inserting an entry mid-list shifts every later slot,
            ' and each of those entries then needs its Index renumbered.
            .Item(0).Index = 0
            ' A flag option emits only its keyword and takes no value, so it is a leaf with no
            ' SubCommandsCollection and can run straight from a double-click.
            .Item(0).ExecuteOnDBLClick = True
            .Item(0).IsLeaf = True


            .Item(1).DisplayName = "Class"
            .Item(1).FullName = "set query class"
            .Item(1).Switch = "class="
            .Item(1).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            .Item(1).Index = 1
            ' Keywords ending in "=" get a SubCommandsCollection in place of the leaf and
            ' double-click flags. The child collection supplies the input for the value that
            ' follows the keyword.
            .Item(1).SubCommandsCollection = NSLookup_Set_Class.InitializeNSLookupSetClassData

            .Item(2).DisplayName = "D2"
            .Item(2).FullName = "print exhaustive debugging information"
            ' Each on/off option has a "no" counterpart further down, for example d2 here and nod2
            ' at slot 9. The list is sorted by label, not grouped in pairs.
            .Item(2).Switch = "d2"
            .Item(2).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            .Item(2).Index = 2
            .Item(2).ExecuteOnDBLClick = True
            .Item(2).IsLeaf = True


            .Item(3).DisplayName = "Debug"
            .Item(3).FullName = "print debugging information"
            .Item(3).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            .Item(3).Switch = "debug"
            .Item(3).Index = 3
            .Item(3).ExecuteOnDBLClick = True
            .Item(3).IsLeaf = True

            .Item(4).DisplayName = "Def name"
            .Item(4).FullName = "append domain name to each query"
            .Item(4).Switch = "defname"
            .Item(4).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            .Item(4).Index = 4
            .Item(4).ExecuteOnDBLClick = True
            .Item(4).IsLeaf = True


            .Item(5).DisplayName = "Domain"
            .Item(5).FullName = "set default domain name"
            .Item(5).Switch = "domain="
            .Item(5).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            .Item(5).Index = 5
            ' The Domain child holds one required text box for the domain name.
            .Item(5).SubCommandsCollection = NSLookup_Set_Domain.InitializeNSLookupSetDomainData


            .Item(6).DisplayName = "Ignore"
            .Item(6).FullName = "Ignore packet truncation errors"
            .Item(6).Switch = "ignore"
            .Item(6).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            .Item(6).Index = 6
            .Item(6).ExecuteOnDBLClick = True
            .Item(6).IsLeaf = True


            .Item(7).DisplayName = "IXfr version"
            .Item(7).FullName = "current version to use in incremental zone transfer request"
            ' The label and the emitted keyword differ here, "IXfr version" against "ixfrver=".
            ' Only Switch carries the keyword.
            .Item(7).Switch = "ixfrver="
            .Item(7).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            .Item(7).Index = 7
            ' The child is a single required text box labelled Version.
            .Item(7).SubCommandsCollection = NSLookup_Set_IXfrVersion.InitializeNSLookupSetIXfrVersionData


            .Item(8).DisplayName = "MSXfr"
            .Item(8).FullName = "use microsoft fast zone transfer"
            .Item(8).Switch = "msxfr"
            .Item(8).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            .Item(8).Index = 8
            .Item(8).ExecuteOnDBLClick = True
            ' msxfr at slot 8 and nomsxfr at slot 13 form another on/off pair.
            .Item(8).IsLeaf = True

            .Item(9).DisplayName = "No D2"
            .Item(9).FullName = "do not print exhaustive debugging information"
            .Item(9).Switch = "nod2"
            .Item(9).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            .Item(9).Index = 9
            .Item(9).ExecuteOnDBLClick = True
            .Item(9).IsLeaf = True


            .Item(10).DisplayName = "No debug"
            .Item(10).FullName = "do not print debugging information"
            .Item(10).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            .Item(10).Switch = "nodebug"
            .Item(10).Index = 10
            .Item(10).ExecuteOnDBLClick = True
            .Item(10).IsLeaf = True

            .Item(11).DisplayName = "No def name"
            .Item(11).FullName = "do not append domain name to each query"
            .Item(11).Switch = "nodefname"
            .Item(11).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            .Item(11).Index = 11
            .Item(11).ExecuteOnDBLClick = True
            .Item(11).IsLeaf = True

            .Item(12).DisplayName = "No ignore"
            .Item(12).FullName = "do not Ignore packet truncation errors"
            .Item(12).Switch = "noignore"
            .Item(12).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            .Item(12).Index = 12
            .Item(12).ExecuteOnDBLClick = True
            .Item(12).IsLeaf = True

            .Item(13).DisplayName = "No MSXfr"
            .Item(13).FullName = "do not use microsoft fast zone transfer"
            .Item(13).Switch = "nomsxfr"
            .Item(13).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            .Item(13).Index = 13
            .Item(13).ExecuteOnDBLClick = True
            .Item(13).IsLeaf = True

            .Item(14).DisplayName = "No recurse"
            .Item(14).FullName = "do not ask for recursive answer to query"
            .Item(14).Switch = "norecurse"
            .Item(14).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            .Item(14).Index = 14
            .Item(14).ExecuteOnDBLClick = True
            .Item(14).IsLeaf = True

            .Item(15).DisplayName = "No search"
            .Item(15).FullName = "do not use domain search list"
            .Item(15).Switch = "nosearch"
            .Item(15).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            .Item(15).Index = 15
            .Item(15).ExecuteOnDBLClick = True
            .Item(15).IsLeaf = True

            .Item(16).DisplayName = "No VC"
            .Item(16).FullName = "do not use a virtual circuit"
            .Item(16).Switch = "novc"
            .Item(16).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            .Item(16).Index = 16
            .Item(16).ExecuteOnDBLClick = True
            .Item(16).IsLeaf = True


            .Item(17).DisplayName = "Port"
            .Item(17).FullName = "Change the default TCP/UDP Domain Name System (DNS) name server port"
            .Item(17).Switch = "port="
            .Item(17).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            .Item(17).Index = 17
            ' The port value comes from a free text box, so nothing in this tree limits it to
            ' digits or to a port range.
            .Item(17).SubCommandsCollection = NSLookup_Set_Port.InitializeNSLookupSetPortData


            .Item(18).DisplayName = "Query type"
            .Item(18).FullName = "set query type"
            .Item(18).Switch = "querytype="
            .Item(18).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            .Item(18).Index = 18
            ' Query type shares its description "set query type" with Type at slot 25. The two
            ' builders produce identical 27-entry combo lists, so keep both lists in step when
            ' editing either one.
            .Item(18).SubCommandsCollection = NSLookup_Set_QueryType.InitializeNSLookupSetQueryTypeData

            .Item(19).DisplayName = "Recurse"
            .Item(19).FullName = "ask for recursive answer to query"
            .Item(19).Switch = "recurse"
            .Item(19).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            .Item(19).Index = 19
            .Item(19).ExecuteOnDBLClick = True
            .Item(19).IsLeaf = True

            .Item(20).DisplayName = "Retry"
            .Item(20).FullName = "set number of retries"
            .Item(20).Switch = "retry="
            .Item(20).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            .Item(20).Index = 20
            ' The retry count is typed into a required text box labelled Retries.
            .Item(20).SubCommandsCollection = NSLookup_Set_Retry.InitializeNSLookupSetRetryData


            .Item(21).DisplayName = "Root"
            .Item(21).FullName = "set root server"
            .Item(21).Switch = "root="
            .Item(21).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            .Item(21).Index = 21
            ' Root takes a required text box labelled Name, like Domain.
            .Item(21).SubCommandsCollection = NSLookup_Set_Root.InitializeNSLookupSetRootData


            .Item(22).DisplayName = "Search"
            .Item(22).FullName = "use domain search list"
            .Item(22).Switch = "search"
            .Item(22).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            .Item(22).Index = 22
            .Item(22).ExecuteOnDBLClick = True
            .Item(22).IsLeaf = True

            .Item(23).DisplayName = "Search list"
            .Item(23).FullName = "set the domain and search list(s)"
            ' The keyword "srchlist=" is shorter than the label "Search list". Only Switch carries
            ' the keyword.
            .Item(23).Switch = "srchlist="
            .Item(23).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            .Item(23).Index = 23
            .Item(23).SubCommandsCollection = NSLookup_Set_SearchList.InitializeNSLookupSetSearchListData


            .Item(24).DisplayName = "Timeout"
            .Item(24).FullName = "set initial time-out interval"
            .Item(24).Switch = "timeout="
            .Item(24).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            .Item(24).Index = 24
            ' The timeout value is typed into a required text box labelled Seconds.
            .Item(24).SubCommandsCollection = NSLookup_Set_Timeout.InitializeNSLookupSetTimeoutData


            .Item(25).DisplayName = "Type"
            .Item(25).FullName = "set query type"
            .Item(25).Switch = "type="
            .Item(25).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            .Item(25).Index = 25
            ' Type emits "type=" but is otherwise set up the same as Query type at slot 18.
            .Item(25).SubCommandsCollection = NSLookup_Set_Type.InitializeNSLookupSetTypeData


            .Item(26).DisplayName = "VC"
            .Item(26).FullName = "always use a virtual circuit"
            .Item(26).Switch = "vc"
            .Item(26).SyntaxPosition = SyntaxPositionConst.SwitchPosition
            ' Slot 26 is the last one made by the ReDim above. It pairs with novc at slot 16.
            .Item(26).Index = 26
            .Item(26).ExecuteOnDBLClick = True
            .Item(26).IsLeaf = True

        End With


        '---------------------------------------------------------
        Return MyCommandItemCollectionWk
    End Function


End Module
