Module NFSShare
    ''' <summary>
    ''' Builds the option list for the share form. It holds the share name, seven share options, the
    ''' delete pair and a trailing Help entry: eleven items in all, with indexes 0 to 10.
    ''' </summary>
    Function InitializeNFSShareData() As MyCommandItemCollection
        Dim ReturnCommandItemCollection As MyCommandItemCollection
        ReturnCommandItemCollection = New MyCommandItemCollection
        ReturnCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        ReturnCommandItemCollection.IsEndOfBranch = True 'This is anend of branch.
        ' -1 lies outside the item indexes 0 to 10 used below.
        ReturnCommandItemCollection.CurrentlySelectedItemIndex = -1

        Dim Item As MyCommandItem
        Item = New MyCommandItem
        ' Starts at -1 so that the first increment gives index 0. After the last item it holds the
        ' highest index, not the number of items.
        Dim ItemCount As Integer = -1
        Dim SyntaxPositionCount As Integer
        ' The shared counter moves forward by one per call, and the local counter starts from its
        ' new value. Positions therefore depend on how many lists were built before this one.
        ' Example: with the counter at 5, it becomes 6 and the eleven items get positions 7 to 17.
        ' The items here never write back to the shared counter.
        globalNextSyntaxPosition_ += 1
        SyntaxPositionCount = globalNextSyntaxPosition_

        'SYNTAX
        '    share  [-F FSType] [-o specific_options] [-d description]  [pathname [resource]]

        '    share  [-F FSType][ -o  specific_options] [-d description] [pathname [resource]]    
    

        '    unshare   [-F FSType] [pathname]

        'OPTIONS
        '    -F FSType

        '           Tells  share and unshare which file system is  to perform the action. Allowable file system types are those specified in file /etc/dfs/fstypes.

        '    -o specific_options

        '           Meaning  of specific_options depends on   which  FSType is being processed.  See below for details.

        '    -d description

        '           Provides a comment detailing the description of the share.

        'FSTYPE SPECIFIC OPTIONS

        '    nfs FSTYPE options

        '           -o N

        '                 Disables  the  server's ability to do lock requests. If a client tries to lock a file that is shared using this option, it gets ENOLCK (no locks available) as an error code. By
        '                 default, locks are allowed.
        '           -o ro

        '                 Shares read-only to all clients. If no ro or ro=list is specified, read-write is allowed.

        '           -o ro=<list>:rw=<list>

        '                 Shares with specified read-only and/or read-write access rights. <list> is a colon-separated list the might include hostnames or SUNW,netgroup-name. Only hosts in the list are
        '                 allowed access. rw and ro lists can both be specified when  read-write access is desired for some clients and read-only access for others. Read-write access [-o rw or rw=<list>] is
        '                 disallowed for all clients not explicitly listed as having read-write access rights. No more that 256 members is allowed in each list.

        '           -o rw

        '                 Shares read-write to all clients. If no ro or ro=list is specified, read-write is allowed.

        '           -o root=<client-list>

        '                 Specifies a list of clients  with root access. <client-list> uses the same format as  the -o ro and -o rw options. No more that 256 members is allowed in each list. Without the root
        '                 option, root users from all hosts are  given  access  as "nobody" and have no privileges.

        '           -o window=n

        '                 Allows  n to be the maximum  dialup security window. If the client's credentials expire,  you cannot mount a dialup server.

        '    nfs FSTYPE options

        '           -o indelmem

        '                 Specifies  indelible in-core memory  cache  support for the MSDOS file system. If the in-core memory cache runs out  of memory, it  still retains those memory buffers.

        '           -o nocache

        '                 Disables caching of file attributes so that attributes can be retrieved from disk.

        '           -o foldcase

        '                 Specifies  that  uppercase files are converted to lowercase names.

        '           -o pathconf=/path/file

        '                 Duplicates the  output of the pathconf() and fpathconf() system calls for the specified path and file.

        '           -o nowarn

        '                 Turns off locked file warning messages.

        '           -o mounts=max

        '                 Specifies  the maximum number of times a hsfs file system can be mounted simultaneously. The default value is 99.

        '           -o extension=ext

        '                 Specifies  the three-character extension for cache files (only).

        '           -o case=none,low,nolow,header

        '                 none - specifies that the file names of the hsfs extension of the System V file system are used as is

        '                 low - specifies that uppercase file names are converted to lowercase

        '                 nolow - specifies to retain the original case of the file name

        '                 header - generates names that are in the rock ridge name extensions. They are not folded to lowercase. If not specified, or improperly specified, then nolow is chosen as the default.

        '           -o norrip

        '                 Forces not to use the RRIP extensions of the SYSTEM V extension; causes hsfs to behave as a general International Standards Organization 9660 (ISO 9660) file system.

        '           -o nojoliet

        '                 Forces not to use the Joliet extensions of the SYSTEM V extension; causes hsfs to behave as a general International Standards Organisation 9660 (ISO 9660) file system.

        '    ufs FSTYPE option

        '           -o forcedirectio

        '                 Specifies  that all data is transferred directly between the user buffer and the device in the file. Synchronous writes are done.

        ''NFS options are a comma-separated list: [-ro,root=hosta:hostb].

        ' -o anon=uid
        'Changes  anonymous  account  user  id to uid.  The default is 60001,  downwardly compatible with releases 1.0 and 1.1.
        '-o anon=uid
        '       Changes  anonymous  account  user  id to uid.  The default is -2 as defined in <rpc/auth_unix.h>.  The default was 60001 before release 3.3.
        '-o sec=mode
        ' [not available to NFS V3 remote servers]
        'Request that share or mount use the security mode mode, i.e. NONE, UNIX,DES.

        'Multiple -osec options can be specified in the same command line and/or included in the comma separated list.
        '-o sec=normal...changes the method of doing the key lookup to treat the domain name as case-insensitive
        '-o sec=strong...changes method of doing key lookup to treat domain name as case-sensitive
        'NFS filesystems are mounted by default with the sloppy attribute, i.e. failure to parse mount options causes mount() to succeed.
        'The "-o semisoft" option. (only given when PC clients are installed and not crucial enough to transfer.

        Item = InitializeMyCommandItem()
        ItemCount += 1
        SyntaxPositionCount += 1
        Item.Index = ItemCount
        ' Eight other strings refer to this item by this exact text: the dependency policies of
        ' the seven option items and the exclusive list of Delete share. Renaming it here without
        ' changing them leaves them pointing at nothing.
        Item.DisplayName = "Share Name=Drive:Path"
        ' Names the switch of the Delete share item. That item's exclusive list names this one, so
        ' the pair refer to each other from both sides.
        Item.ExclusiveList = "/delete-"
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        Item.SyntaxPosition = SyntaxPositionCount
        ' Index 0 is written directly because ItemCount is 0 at this point; later items use
        ' ItemCount. ReDim Preserve grows the array to ItemCount + 1 slots and keeps the items
        ' already placed. Without Preserve the earlier items would be cleared.
        ReDim Preserve ReturnCommandItemCollection.Item(0)
        ReturnCommandItemCollection.Item(0) = Item

        Item = InitializeMyCommandItem()
        ItemCount += 1
        SyntaxPositionCount += 1
        Item.Index = ItemCount
        Item.DisplayName = "Mount as an anonymous user"
        Item.Switch = "-o anon"
        ' The text before the caret must equal the first item's display name exactly.
        Item.DependencyPolicies = "Share Name=Drive:Path^14~24"
        Item.InputControlType = InputControlTypeEnum.CheckBox
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = SyntaxPositionCount
        ReDim Preserve ReturnCommandItemCollection.Item(ItemCount)
        ReturnCommandItemCollection.Item(ItemCount) = Item

        Item = InitializeMyCommandItem()
        ItemCount += 1
        SyntaxPositionCount += 1
        Item.Index = ItemCount
        Item.DisplayName = "grant read write access to hosts"
        Item.Switch = "-o rw"
        ' Only the checkbox-with-text items (rw, ro, root) carry a separate "=" in
        ' TextboxOnlySwitch. The plain textbox and combo options put "=" at the end of Switch
        ' instead.
        Item.TextboxOnlySwitch = "="
        Item.DependencyPolicies = "Share Name=Drive:Path^14~24"
        Item.InputControlType = InputControlTypeEnum.TextAndCheckBox
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = SyntaxPositionCount
        ReDim Preserve ReturnCommandItemCollection.Item(ItemCount)
        ReturnCommandItemCollection.Item(ItemCount) = Item

        Item = InitializeMyCommandItem()
        ItemCount += 1
        SyntaxPositionCount += 1
        Item.Index = ItemCount
        Item.DisplayName = "grant read only access to hosts"
        Item.Switch = "-o ro"
        Item.TextboxOnlySwitch = "="
        Item.DependencyPolicies = "Share Name=Drive:Path^14~24"
        Item.InputControlType = InputControlTypeEnum.TextAndCheckBox
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = SyntaxPositionCount
        ReDim Preserve ReturnCommandItemCollection.Item(ItemCount)
        ReturnCommandItemCollection.Item(ItemCount) = Item

        Item = InitializeMyCommandItem()
        ItemCount += 1
        SyntaxPositionCount += 1
        Item.Index = ItemCount
        Item.DisplayName = "default language encoding for file and directory names"
        ' Here the "=" is part of the switch itself, unlike the rw, ro and root items.
        Item.Switch = "-o encoding="
        Item.DependencyPolicies = "Share Name=Drive:Path^14~24"
        Item.InputControlType = InputControlTypeEnum.ComboBox
        ' Called once with True, True before the first entry, and its result is discarded. Each
        ' later call with False, False passes its result as the index of the next entry, so
        ' entries keep the order written.
        IncrementComboIndex(True, True)
        SetComboBoxData(Item.ComboBoxItems, "ANSI", "ansi", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "BIG5 (Chinese)", "big5", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "EUC-JP (Japanese))", "euc-jp", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "EUC-KR (Korean)", "euc-kr", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "EUC-TW (Chinese)", "euc-tw", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "GB2312-80 (Simplified Chinese)", "gb2312-80", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "KSC5601 (Korean)", "ksc5601", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "SHIFT-JIS (Japanese)", "shift-jis", IncrementComboIndex(False, False))
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = SyntaxPositionCount
        ReDim Preserve ReturnCommandItemCollection.Item(ItemCount)
        ReturnCommandItemCollection.Item(ItemCount) = Item

        Item = InitializeMyCommandItem()
        ItemCount += 1
        SyntaxPositionCount += 1
        Item.Index = ItemCount
        Item.DisplayName = "provide access  to anonymous users using Group ID  "
        Item.Switch = "-o anongid="
        Item.DependencyPolicies = "Share Name=Drive:Path^14~24"
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = SyntaxPositionCount
        ReDim Preserve ReturnCommandItemCollection.Item(ItemCount)
        ReturnCommandItemCollection.Item(ItemCount) = Item

        Item = InitializeMyCommandItem()
        ItemCount += 1
        SyntaxPositionCount += 1
        Item.Index = ItemCount
        Item.DisplayName = "provide access  to anonymous users using user ID  "
        Item.Switch = "-o anonuid="
        Item.DependencyPolicies = "Share Name=Drive:Path^14~24"
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = SyntaxPositionCount
        ReDim Preserve ReturnCommandItemCollection.Item(ItemCount)
        ReturnCommandItemCollection.Item(ItemCount) = Item

        Item = InitializeMyCommandItem()
        ItemCount += 1
        SyntaxPositionCount += 1
        Item.Index = ItemCount
        Item.DisplayName = "Provide root access to hosts or client groups"
        Item.Switch = "-o root"
        Item.TextboxOnlySwitch = "="
        Item.DependencyPolicies = "Share Name=Drive:Path^14~24"
        Item.InputControlType = InputControlTypeEnum.TextAndCheckBox
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = SyntaxPositionCount
        ReDim Preserve ReturnCommandItemCollection.Item(ItemCount)
        ReturnCommandItemCollection.Item(ItemCount) = Item

        ' This item and Delete share form the third colour group. Its policy names "/delete", the
        ' switch of the next item, so the two strings must stay in step.
        Item = InitializeMyCommandItem()
        ItemCount += 1
        SyntaxPositionCount += 1
        Item.Index = ItemCount
        Item.DisplayName = "Share Name/Drive:Path"
        Item.DependencyPolicies = "/delete^13~24"
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        Item.SyntaxPosition = SyntaxPositionCount
        ReDim Preserve ReturnCommandItemCollection.Item(ItemCount)
        ReturnCommandItemCollection.Item(ItemCount) = Item

        Item = InitializeMyCommandItem()
        ItemCount += 1
        SyntaxPositionCount += 1
        Item.Index = ItemCount
        Item.DisplayName = "Delete share"
        Item.Switch = "/delete"
        ' The text between the hyphens is the first item's display name, matching the "/delete-"
        ' list on that item.
        Item.ExclusiveList = "-Share Name=Drive:Path-"
        Item.InputControlType = InputControlTypeEnum.CheckBox
        Item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        Item.SyntaxPosition = SyntaxPositionCount
        ReDim Preserve ReturnCommandItemCollection.Item(ItemCount)
        ReturnCommandItemCollection.Item(ItemCount) = Item

        ' Help is built with New rather than InitializeMyCommandItem. It must stay last, because
        ' Count below is taken from its index.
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

        ' ItemCount holds the last index, so Count is one more: last index 10 gives Count 11.
        ' Count is not derived from the array and must be kept equal to its length.
        ReturnCommandItemCollection.Count = ItemCount + 1 'Important

        Return ReturnCommandItemCollection
    End Function
End Module
