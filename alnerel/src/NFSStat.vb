Module NFSStat
    ''' <summary>
    ''' Builds the nfsstat form: one option and the Help entry, two items with indexes 0 and 1.
    ''' </summary>
    Function InitializeNFSStatData() As MyCommandItemCollection
        Dim ReturnCommandItemCollection As MyCommandItemCollection
        ReturnCommandItemCollection = New MyCommandItemCollection
        ReturnCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        ReturnCommandItemCollection.IsEndOfBranch = True 'This is anend of branch.
        ReturnCommandItemCollection.CurrentlySelectedItemIndex = -1

        Dim Item As MyCommandItem
        Item = New MyCommandItem
        ' Starts at -1 so the first increment gives index 0.
        Dim ItemCount As Integer = -1
        Dim SyntaxPositionCount As Integer
        ' Advances the shared counter by one, as the other counter-based lists do. Example: from 9
        ' it becomes 10, the -z item gets position 11 and Help gets 12.
        globalNextSyntaxPosition_ += 1
        SyntaxPositionCount = globalNextSyntaxPosition_

        'SYNTAX
        '    nfsstat [ -cnrsz ] [ -T u | d ]

        'OPTIONS
        '    -c     Displays client information. If neither -c nor -s is specified, both client and server information are shown. Only information for NFS is displayed. Information for other Remote File Sharing 
        '           (RFS) packages cannot be displayed.

        '    -n     Displays NFS information. If neither -n nor -r are specified, both NFS and RPC informations are displayed.

        '    -r     Displays RPC information.

        '    -s     Displays server information.

        '    -z     Sets all statistics counters to zero so that operations statistics can be displayed from that point in time. This action option can be used only by the root user and in combination with the -c 
        '           and -s options. If used in combination with -n or -r, or with no option specified, then only client or server (depending on whether this user is also root) information will be displayed. If this 
        '           user is also root, statistics are both displayed and re-initialized before terminating. No information for other Remote File Sharing (RFS) packages will be reset by this option.

        '    -T u | d

        '           Displays the current time using either d (date) or u (unix) format.

        Item = InitializeMyCommandItem()

        ItemCount += 1
        SyntaxPositionCount += 1
        Item.Index = ItemCount
        Item.DisplayName = "set all statistics counters to zero "
        Item.Switch = "-z"
        Item.InputControlType = InputControlTypeEnum.CheckBox
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = SyntaxPositionCount
        ReDim Preserve ReturnCommandItemCollection.Item(ItemCount)
        ReturnCommandItemCollection.Item(ItemCount) = Item

        ' Help stays last, since Count below comes from its index.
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

        ' Last index 1, so Count is 2.
        ReturnCommandItemCollection.Count = ItemCount + 1 'Important

        Return ReturnCommandItemCollection
    End Function
End Module
