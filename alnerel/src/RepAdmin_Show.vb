''' <summary>
''' Builds the top-level list of show commands as a MyCommandItemCollection. The list has nineteen
''' items, and each has a display name, a description, a switch and a sub-collection of options
''' returned by its own builder function. A fixed array of 26 slots is filled in order through a
''' running index, then trimmed to the slots actually used. Every item takes syntax position 2. The
''' Value item's children are numbered from globalNextSyntaxPosition_ by
''' InitializeRepAdminShowValueData, and each call here runs all nineteen sub-builders before it
''' returns.
''' </summary>
Module RepAdmin_Show
    Public Function InitializeRepAdminShowData() As MyCommandItemCollection
        Dim r As New MyCommandItemCollection
        ' Reserves 26 slots (indices 0 to 25) up front; the 19 items below use 0 to 18 and the
        ' spare slots are cut off at the end. A further item whose index passed 25 would throw
        ' IndexOutOfRangeException at its r.Item store, so this bound must grow with the list.
        ReDim r.Item(25)
        ' True here, while the Value sub-collection sets the same flag False.
        r.ExtractDataOfSelectedItemOnly = True
        ' -1 matches no item, since item indices start at 0.
        r.CurrentlySelectedItemIndex = -1
        Dim nItem As New MyCommandItem
        ' Raised before each use, so the first item gets Index 0 and each item's Index equals the
        ' array slot it is stored in.
        Dim idx As Integer = -1

        ' Every block keeps the same order: a fresh item from InitializeMyCommandItem, raise idx,
        ' fill fields, then store at r.Item(Index). Moving a block changes the Index and slot of
        ' it and of every block after it.
        nItem = InitializeMyCommandItem()
        idx += 1
        nItem.Index = idx : nItem.DisplayName = "Attributes"
        nItem.FullName = "display the attributes of an object"
        nItem.Switch = "/showattr"
        ' The sub-collection is built now rather than on demand, so each call to this function
        ' also runs every sub-builder.
        nItem.SubCommandsCollection = InitializeRepAdminShowAttributesData()
        nItem.SyntaxPosition = 2
        r.Item(nItem.Index) = nItem

        nItem = InitializeMyCommandItem()
        idx += 1
        nItem.Index = idx : nItem.DisplayName = "SCP"
        nItem.FullName = "Dump service connection points on a GC"
        ' ExecuteOnDBLClick is set only on ten items (SCP, Certificates, Context, ISM, NC sig
        ' list, Out calls, Proxy, Repl partners, Ret invoc IDs, Trust); the rest keep whatever
        ' InitializeMyCommandItem gives them.
        nItem.Switch = "/showscp" : nItem.ExecuteOnDBLClick = True
        nItem.SubCommandsCollection = InitializeRepAdminShowSCPData()
        nItem.SyntaxPosition = 2
        r.Item(nItem.Index) = nItem

        nItem = InitializeMyCommandItem()
        idx += 1
        nItem.Index = idx : nItem.DisplayName = "Backup"
        nItem.FullName = "Display the date, time and domain controller that last backed up each writable directory partition in the forest by reading the DSASignature attribute on the root of the NC head of each directory partition."
        nItem.Switch = "/showbackup"
        nItem.SubCommandsCollection = InitializeRepAdminShowBackupData()
        nItem.SyntaxPosition = 2
        r.Item(nItem.Index) = nItem

        nItem = InitializeMyCommandItem()
        idx += 1
        nItem.Index = idx : nItem.DisplayName = "Certificates"
        nItem.FullName = "Display server certificates loaded on a specified domain controller"
        nItem.Switch = "/showcert" : nItem.ExecuteOnDBLClick = True
        nItem.SubCommandsCollection = InitializeRepAdminShowCertificatesData()
        nItem.SyntaxPosition = 2
        r.Item(nItem.Index) = nItem

        nItem = InitializeMyCommandItem()
        idx += 1
        nItem.Index = idx : nItem.DisplayName = "Changes"
        nItem.FullName = "Display changes from a specified directory partition or changes to a specified object"
        nItem.Switch = "/showchanges"
        nItem.SubCommandsCollection = InitializeRepAdminShowChangesData()
        nItem.SyntaxPosition = 2
        r.Item(nItem.Index) = nItem

        nItem = InitializeMyCommandItem()
        idx += 1
        nItem.Index = idx : nItem.DisplayName = "Connection"
        nItem.FullName = "Display the connection objects for a domain controller"
        ' Connection is the only item marked IsLeaf, yet it still receives a sub-collection; in
        ' this block SyntaxPosition is assigned before the sub-collection instead of after it.
        nItem.Switch = "/showconn" : nItem.IsLeaf = True
        nItem.SyntaxPosition = 2
        nItem.SubCommandsCollection = InitializeRepAdminShowConnectionData()
        r.Item(nItem.Index) = nItem

        nItem = InitializeMyCommandItem()
        idx += 1
        nItem.Index = idx : nItem.DisplayName = "Context"
        nItem.FullName = "Display a list of computers that have opened sessions with a domain controller"
        nItem.Switch = "/showctx" : nItem.ExecuteOnDBLClick = True
        nItem.SubCommandsCollection = InitializeRepAdminShowContextData()
        nItem.SyntaxPosition = 2
        r.Item(nItem.Index) = nItem

        nItem = InitializeMyCommandItem()
        idx += 1
        nItem.Index = idx : nItem.DisplayName = "Highest USN"
        nItem.FullName = "Display the highest Update Sequence Number for a domain controller"
        ' The switch text does not always echo the display name: Highest USN uses /showutdvec and
        ' Ret invoc IDs uses /showsig.
        nItem.Switch = "/showutdvec"
        nItem.SubCommandsCollection = InitializeRepAdminShowHighestUSNData()
        nItem.SyntaxPosition = 2
        r.Item(nItem.Index) = nItem

        nItem = InitializeMyCommandItem()
        idx += 1
        nItem.Index = idx : nItem.DisplayName = "ISM"
        nItem.FullName = "Display intersite messaging routes calculated by the Intersite Messaging Service"
        nItem.Switch = "/showism" : nItem.ExecuteOnDBLClick = True
        nItem.SubCommandsCollection = InitializeRepAdminShowISMData()
        nItem.SyntaxPosition = 2
        r.Item(nItem.Index) = nItem

        nItem = InitializeMyCommandItem()
        idx += 1
        nItem.Index = idx : nItem.DisplayName = "Message"
        nItem.FullName = "Display the error message string for a given error number or the event text for a given Directory Services Event id."
        nItem.Switch = "/showmsg"
        nItem.SubCommandsCollection = InitializeRepAdminShowMessageData()
        nItem.SyntaxPosition = 2
        r.Item(nItem.Index) = nItem


        nItem = InitializeMyCommandItem()
        idx += 1
        nItem.Index = idx : nItem.DisplayName = "NC sig list"
        nItem.FullName = "display a list of the removed application partition GUIDs"
        nItem.Switch = "/showncsig" : nItem.ExecuteOnDBLClick = True
        nItem.SubCommandsCollection = InitializeRepAdminShowNCSigListData()
        nItem.SyntaxPosition = 2
        r.Item(nItem.Index) = nItem


        nItem = InitializeMyCommandItem()
        idx += 1
        nItem.Index = idx : nItem.DisplayName = "Object metadata"
        nItem.FullName = "Display the replication metadata for an object stored in Active Directory"
        nItem.Switch = "/showobjmeta"
        nItem.SubCommandsCollection = InitializeRepAdminShowObjectMetadataData()
        nItem.SyntaxPosition = 2
        r.Item(nItem.Index) = nItem

        nItem = InitializeMyCommandItem()
        idx += 1
        nItem.Index = idx : nItem.DisplayName = "Out calls"
        nItem.FullName = "Display calls that have not yet been answered, made by the server to other servers"
        nItem.Switch = "/showoutcalls" : nItem.ExecuteOnDBLClick = True
        nItem.SubCommandsCollection = InitializeRepAdminShowOutCallsData()
        nItem.SyntaxPosition = 2
        r.Item(nItem.Index) = nItem

        nItem = InitializeMyCommandItem()
        idx += 1
        nItem.Index = idx : nItem.DisplayName = "Proxy"
        nItem.FullName = "List cross domain move proxy objects"
        nItem.Switch = "/showproxy" : nItem.ExecuteOnDBLClick = True
        nItem.SubCommandsCollection = InitializeRepAdminShowProxyData()
        nItem.SyntaxPosition = 2
        r.Item(nItem.Index) = nItem

        nItem = InitializeMyCommandItem()
        idx += 1
        nItem.Index = idx : nItem.DisplayName = "Repl partners"
        nItem.FullName = "Display the replication partners for each directory partition on the domain controller"
        nItem.Switch = "/showrepl" : nItem.ExecuteOnDBLClick = True
        nItem.SubCommandsCollection = InitializeRepAdminShowReplPartnersData()
        nItem.SyntaxPosition = 2
        r.Item(nItem.Index) = nItem


        nItem = InitializeMyCommandItem()
        idx += 1
        nItem.Index = idx : nItem.DisplayName = "Ret invoc IDs"
        nItem.FullName = "Display the retired invocation IDs on a domain controller"
        nItem.Switch = "/showsig" : nItem.ExecuteOnDBLClick = True
        nItem.SubCommandsCollection = InitializeRepAdminShowRetInvocIDsData()
        nItem.SyntaxPosition = 2
        r.Item(nItem.Index) = nItem

        nItem = InitializeMyCommandItem()
        idx += 1
        nItem.Index = idx : nItem.DisplayName = "Time"
        nItem.FullName = "Convert a directory service time value to string format for both the local and the UTC time zones"
        nItem.Switch = "/showtime"
        nItem.SubCommandsCollection = InitializeRepAdminShowTimeData()
        nItem.SyntaxPosition = 2
        r.Item(nItem.Index) = nItem


        nItem = InitializeMyCommandItem()
        idx += 1
        nItem.Index = idx : nItem.DisplayName = "Trust"
        nItem.FullName = "List all other domains trusted by a domain"
        nItem.Switch = "/showtrust" : nItem.ExecuteOnDBLClick = True
        nItem.SubCommandsCollection = InitializeRepAdminShowTrustData()
        nItem.SyntaxPosition = 2
        r.Item(nItem.Index) = nItem

        nItem = InitializeMyCommandItem()
        idx += 1
        nItem.Index = idx : nItem.DisplayName = "Value"
        nItem.FullName = "Display the values of the type, last modified time, originating DC, and distinguished name of an object"
        nItem.Switch = "/showvalue"
        ' The items of this sub-collection number their syntax positions from
        ' globalNextSyntaxPosition_ + 1, not from 2.
        nItem.SubCommandsCollection = InitializeRepAdminShowValueData()
        ' The Value command itself stays at position 2 like its siblings; only its children move
        ' to the global numbering.
        nItem.SyntaxPosition = 2
        r.Item(nItem.Index) = nItem

        ' Trims to the used slots: idx ends at 18, so ReDim Preserve r.Item(18) keeps 19 slots
        ' with their items and drops the 7 spare ones.
        ReDim Preserve r.Item(idx)
        ' Count becomes 19, equal to the array length after the trim.
        r.Count = idx + 1
        Return r
    End Function
End Module
