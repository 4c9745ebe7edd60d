' Builds the static menu tree for the NFS-related commands. Each function returns a
' MyCommandItemCollection whose items set display text, switch text, input control type,
' background colour and a syntax position for a command root, an option or an input box.
' InitializeNFSData creates the eight command roots and fills each root's SubCommandsCollection by
' calling a child initializer; InitializeMountData is the Mount root's list, and
' InitializeNFSAdminClientConfigurationData builds a similar leaf list. All lists share the global
' counter globalNextSyntaxPosition_: a list increments it once to get its base, then numbers its
' own items upward in a local copy, and InitializeNFSData resets the counter before every root.
' Arrays grow one slot at a time, each item's Index equals its slot, and Count is set only after
' the last item.
Imports System.IO
Imports System.IO.Path
Imports System.Text
Module NFS
    ''' <summary>
    ''' Returns eight command roots at indices 0 to 7, all sharing one syntax position. Worked
    ''' example: if the global is 10 on entry, the root position is 11 and every root gets 11. The
    ''' global is reset to 11 before each child initializer runs, so each child list's own base is
    ''' 12.
    ''' </summary>
    Public Function InitializeNFSData() As MyCommandItemCollection
        Dim objItemCol As New MyCommandItemCollection
        ' True at this root level, while both leaf lists in this file set it to False.
        objItemCol.ExtractDataOfSelectedItemOnly = True
        ' -1 lies below every slot index 0..Count-1, so no slot matches it when the list is built.
        objItemCol.CurrentlySelectedItemIndex = -1
        ' i starts at -1 so the first i += 1 gives slot 0; each block increments before its ReDim,
        ' so i always equals the last filled slot.
        Dim i As Integer = -1
        ' The counter advances once for the whole root level; every root item takes this single
        ' value rather than a position of its own.
        globalNextSyntaxPosition_ += 1
        Dim CommandRootSyntaxPosition As Integer = globalNextSyntaxPosition_
        i += 1
        ' Reset before every root, so the child initializer called inside the With block starts
        ' from CommandRootSyntaxPosition whatever an earlier child initializer left in the global.
        ' Without a reset, a child list's positions would shift by the increments made while
        ' building the previous root's list.
        globalNextSyntaxPosition_ = CommandRootSyntaxPosition
        ' ReDim Preserve grows the array by one slot and keeps the earlier items; the With block
        ' then fills the new slot in place.
        ReDim Preserve objItemCol.Item(i)
        With objItemCol.Item(i)
            .DisplayName = "Mount"
            .FullName = "mount Network File System (NFS) network shares"
            .SyntaxPosition = CommandRootSyntaxPosition
            .Switch = "Mount"
            .Index = i
            .IsCommandRoot = True
            ' ExecuteOnDBLClick is set on the Mount, NFS share and NFS statistics roots only.
            .ExecuteOnDBLClick = True
            ' The child list is built here, after the reset above, so its base is
            ' CommandRootSyntaxPosition + 1 and its first item sits one past that.
            .SubCommandsCollection = InitializeMountData()

        End With

        i += 1
        globalNextSyntaxPosition_ = CommandRootSyntaxPosition
        ReDim Preserve objItemCol.Item(i)
        With objItemCol.Item(i)
            .DisplayName = "NFS admin"
            .FullName = "manage Server for Network File system (NFS) and Client for NFS"
            .SyntaxPosition = CommandRootSyntaxPosition
            .Switch = "Nfsadmin"
            .Index = i
            .IsCommandRoot = True
            ' IsProCommand is set only on the NFS admin and Map admin roots.
            .IsProCommand = True
            .SubCommandsCollection = InitializeNFSAdminData()

        End With

        i += 1
        globalNextSyntaxPosition_ = CommandRootSyntaxPosition
        ReDim Preserve objItemCol.Item(i)
        With objItemCol.Item(i)
            .DisplayName = "NFS share"
            .FullName = "control Network File System (NFS) shares"
            .SyntaxPosition = CommandRootSyntaxPosition
            .Switch = "Nfsshare"
            .Index = i
            .IsCommandRoot = True
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = InitializeNFSShareData()

        End With

        i += 1
        globalNextSyntaxPosition_ = CommandRootSyntaxPosition
        ReDim Preserve objItemCol.Item(i)
        With objItemCol.Item(i)
            .DisplayName = "NFS statistics"
            .FullName = " display or reset counts of calls made to Server for Network File System (NFS) shares"
            .SyntaxPosition = CommandRootSyntaxPosition
            .Switch = "Nfsstat"
            .Index = i
            .IsCommandRoot = True
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = InitializeNFSStatData()

        End With
        i += 1
        globalNextSyntaxPosition_ = CommandRootSyntaxPosition
        ReDim Preserve objItemCol.Item(i)
        With objItemCol.Item(i)
            .DisplayName = "Un mount"
            .FullName = "remove Network File System (NFS)–mounted drives"
            .SyntaxPosition = CommandRootSyntaxPosition
            .Switch = "Umount"
            .Index = i
            .IsCommandRoot = True
            .SubCommandsCollection = InitializeUmountData()

        End With

        i += 1
        globalNextSyntaxPosition_ = CommandRootSyntaxPosition
        ReDim Preserve objItemCol.Item(i)
        With objItemCol.Item(i)
            .DisplayName = "Map admin"
            .FullName = "manage User Name Mapping for Microsoft Services for Network File System"
            .SyntaxPosition = CommandRootSyntaxPosition
            .Switch = "Mapadmin"
            .Index = i
            .IsCommandRoot = True
            .IsProCommand = True
            .SubCommandsCollection = InitializeMapAdminData()

        End With

        i += 1
        globalNextSyntaxPosition_ = CommandRootSyntaxPosition
        ReDim Preserve objItemCol.Item(i)
        With objItemCol.Item(i)
            .DisplayName = "show mount"
            .FullName = "display information about mounted file systems exported by Server for Network File System (NFS)"
            .SyntaxPosition = CommandRootSyntaxPosition
            .Switch = "Showmount"
            .Index = i
            .IsCommandRoot = True
            .SubCommandsCollection = InitializeShowMountData()

        End With

        i += 1
        globalNextSyntaxPosition_ = CommandRootSyntaxPosition
        ReDim Preserve objItemCol.Item(i)
        With objItemCol.Item(i)
            .DisplayName = "RPC information"
            .FullName = "remote procedure call (RPC) information"
            .FullName = "List programs on remote computers"
            .SyntaxPosition = CommandRootSyntaxPosition
            .Switch = "Rpcinfo"
            .Index = i
            .IsCommandRoot = True
            ' Last root, slot 7; its child list also starts from the reset value like every other
            ' root.
            .SubCommandsCollection = InitializeRPCInformationData()

        End With

        ' Count is i + 1 because i holds the last filled index: with eight roots i ends at 7 and
        ' Count is 8.
        objItemCol.Count = i + 1
        Return objItemCol

    End Function

End Module
Module NFSAdmin_Client_Configuration
    ''' <summary>
    ''' Shared-values group ids of the credential items, the ids that the NFS admin and map admin
    ''' lists set literally: computer name 54, user name 52, password 53.
    ''' </summary>
    Private Enum SharedValuesGroup
        UserNames = 52
        Passwords = 53
        ComputerNames = 54
    End Enum

    ''' <summary>
    ''' Leaf list of client settings: three credential items in shared-values groups with colour
    ''' group 3, then nine options with colour group 1. With base G, which is the global after its
    ''' increment, the items sit at G+1, G+2 and G+3, then G+5 to G+13, and Count ends at 12.
    ''' </summary>
    Public Function InitializeNFSAdminClientConfigurationData() As MyCommandItemCollection
        Dim objItemCol As New MyCommandItemCollection
        objItemCol.ExtractDataOfSelectedItemOnly = False
        ' Marks a leaf list; none of its items is given a SubCommandsCollection.
        objItemCol.IsEndOfBranch = True
        objItemCol.CurrentlySelectedItemIndex = -1
        Dim objMyCmdChildItem As New MyCommandItem
        Dim i As Integer = -1
        globalNextSyntaxPosition_ += 1
        ' Only this local copy advances per item; the global stays at G, so the global moves by
        ' one per call however many items the list holds.
        Dim SuperParentItemSyntaxPosition As Integer = globalNextSyntaxPosition_

        i += 1
        SuperParentItemSyntaxPosition += 1
        ' Each item starts from InitializeMyCommandItem(), is filled in the With block, and is
        ' then stored in its slot.
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            ' The computer name has no Switch, so only its typed value and its position before the
            ' -u item identify it.
            .DisplayName = "Computer Name"
            ' Uses the private enum; these numbers have to stay equal to the literal group ids
            ' named in the enum's comment.
            .SharedValuesGroupIndex = SharedValuesGroup.ComputerNames
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition

        End With
        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem


        i += 1
        SuperParentItemSyntaxPosition += 1
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            .DisplayName = "user name"
            ' Here the switches are "-u" and "-p" with no trailing colon, and unlike the Mount
            ' list neither credential item sets ConcatenateTextValueToPrevText.
            .Switch = "-u"
            .SharedValuesGroupIndex = SharedValuesGroup.UserNames
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With

        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem


        i += 1
        SuperParentItemSyntaxPosition += 1
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            .DisplayName = "password"
            .Switch = "-p"
            ' The dependency string begins with this list's user switch "-u"; if that switch text
            ' changes, this string has to change with it.
            .DependencyPolicies = "-u^14~24"
            .IsPassword = True
            .SharedValuesGroupIndex = SharedValuesGroup.Passwords
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With
        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem

        ' This extra increment skips one position: with base G the password sits at G+3, G+4 stays
        ' unused, and the fileaccess item gets G+5.
        SuperParentItemSyntaxPosition += 1
        i += 1
        SuperParentItemSyntaxPosition += 1
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            .DisplayName = "default permission mode for files created on  NFS servers"
            .Switch = "fileaccess="
            .InputControlType = InputControlTypeEnum.TextBox
            ' ConcatenateTextValueToPrevText is set on every item of this list whose switch ends
            ' with "=", and on no other item.
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With
        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem

        i += 1
        SuperParentItemSyntaxPosition += 1
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            .DisplayName = "User Name Mapping server"
            .Switch = "mapsvr="
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With
        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem

        i += 1
        SuperParentItemSyntaxPosition += 1
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            .DisplayName = "mount type"
            .Switch = "mtype="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Every combo list in this file calls IncrementComboIndex(True, True) first. It then
            ' passes the value returned by IncrementComboIndex(False, False) as each entry's
            ' index, adding entries in the order shown. SetComboBoxData takes the display text
            ' before the value.
            Call IncrementComboIndex(True, True)
            Call SetComboBoxData(.ComboBoxItems, "soft ", "soft", IncrementComboIndex(False, False))
            Call SetComboBoxData(.ComboBoxItems, "hard", "hard", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With
        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem

        i += 1
        SuperParentItemSyntaxPosition += 1
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            .DisplayName = "number of retries for a soft mount"
            .Switch = "retry="
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With
        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem

        i += 1
        SuperParentItemSyntaxPosition += 1
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            .DisplayName = "time-out value for a connection(seconds). "
            .Switch = "timeout="
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With
        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem

        i += 1
        SuperParentItemSyntaxPosition += 1
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            .DisplayName = "client supported transport protocol"
            .Switch = "protocol="
            .InputControlType = InputControlTypeEnum.ComboBox
            Call IncrementComboIndex(True, True)
            ' Display text is upper case and the value is lower case, so choosing "TCP+UDP"
            ' supplies "tcp+udp".
            Call SetComboBoxData(.ComboBoxItems, "TCP", "tcp", IncrementComboIndex(False, False))
            Call SetComboBoxData(.ComboBoxItems, "UDP", "udp", IncrementComboIndex(False, False))
            Call SetComboBoxData(.ComboBoxItems, "TCP+UDP", "tcp+udp", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With
        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem


        i += 1
        SuperParentItemSyntaxPosition += 1
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            .DisplayName = "read buffer size( kilobytes) "
            .Switch = "rsize="
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With
        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem

        i += 1
        SuperParentItemSyntaxPosition += 1
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            .DisplayName = "write buffer size( kilobytes) "
            .Switch = "wsize="
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With
        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem

        i += 1
        SuperParentItemSyntaxPosition += 1
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            .DisplayName = "Restore performance settings to default values"
            ' A checkbox whose switch "perf=default" already holds its value, so it takes no typed
            ' text and does not concatenate.
            .Switch = "perf=default"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With
        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem

        ' Twelve items at indices 0 to 11 give Count 12.
        objItemCol.Count = i + 1

        Return objItemCol
    End Function

End Module
Module Mount
    ''' <summary>
    ''' Leaf list for the Mount root: ten "-o" options, then user and password, then the share path
    ''' and drive letter, which have no switch, and a help item last. With base B, items take
    ''' positions B+1 to B+15 in build order, so the share path at B+13 precedes the drive letter at
    ''' B+14. Called from InitializeNFSData after the reset to root position R, B is R+1.
    ''' </summary>
    Public Function InitializeMountData() As MyCommandItemCollection
        Dim objItemCol As New MyCommandItemCollection
        objItemCol.ExtractDataOfSelectedItemOnly = False
        objItemCol.IsEndOfBranch = True
        objItemCol.CurrentlySelectedItemIndex = -1
        Dim objMyCmdChildItem As New MyCommandItem
        Dim i As Integer = -1
        globalNextSyntaxPosition_ += 1
        ' As in the client list, only this local copy advances per item, so building fifteen items
        ' moves the global by one.
        Dim SuperParentItemSyntaxPosition As Integer = globalNextSyntaxPosition_

        i += 1
        SuperParentItemSyntaxPosition += 1
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            .DisplayName = "read buffer size( kilobytes) "
            ' The "-o " prefix is part of each option's own Switch text rather than added once for
            ' the group.
            .Switch = "-o rsize="
            .InputControlType = InputControlTypeEnum.TextBox
            ' ConcatenateTextValueToPrevText is set on exactly the items whose switch ends in "="
            ' or ":"; checkboxes, switchless items and help leave it unset.
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With

        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem

        i += 1
        SuperParentItemSyntaxPosition += 1
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            .DisplayName = "write buffer size( kilobytes) "
            .Switch = "-o wsize="
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With
        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem

        i += 1
        SuperParentItemSyntaxPosition += 1
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            .DisplayName = "time-out value for a remote procedure call (seconds). "
            .Switch = "-o timeout="
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With
        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem

        i += 1
        SuperParentItemSyntaxPosition += 1
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            .DisplayName = "number of retries for a soft mount"
            .Switch = "-o retry="
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With
        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem

        i += 1
        SuperParentItemSyntaxPosition += 1
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            .DisplayName = "mount type"
            .Switch = "-o mtype="
            .InputControlType = InputControlTypeEnum.ComboBox
            Call IncrementComboIndex(True, True)
            ' The default marker appears only in the display text; the value passed on stays
            ' "soft".
            Call SetComboBoxData(.ComboBoxItems, "soft (default )", "soft", IncrementComboIndex(False, False))
            Call SetComboBoxData(.ComboBoxItems, "hard", "hard", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With
        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem

        i += 1
        SuperParentItemSyntaxPosition += 1
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            .DisplayName = "Mount as an anonymous user"
            .Switch = "-o anon"
            ' Checkbox switches such as "-o anon" have no "=" and take no typed value.
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With
        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem


        i += 1
        SuperParentItemSyntaxPosition += 1
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            .DisplayName = "Disable locking"
            .Switch = "-o nolock"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With
        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem

        i += 1
        SuperParentItemSyntaxPosition += 1
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            .DisplayName = "Force file lookups on server to be case sensitive"
            .Switch = "-o casesensitive"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With
        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem

        i += 1
        SuperParentItemSyntaxPosition += 1
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            .DisplayName = "default permission mode of new files created on the NFS share"
            .Switch = "-o fileaccess="
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With
        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem


        i += 1
        SuperParentItemSyntaxPosition += 1
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            .DisplayName = "default language encoding for file and directory names"
            .Switch = "-o lang="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Eight entries are added in the order shown, each value a lower-case form of its
            ' display text.
            Call IncrementComboIndex(True, True)
            Call SetComboBoxData(.ComboBoxItems, "ANSI", "ansi", IncrementComboIndex(False, False))
            Call SetComboBoxData(.ComboBoxItems, "BIG5 (Chinese)", "big5", IncrementComboIndex(False, False))
            Call SetComboBoxData(.ComboBoxItems, "EUC-JP (Japanese))", "euc-jp", IncrementComboIndex(False, False))
            Call SetComboBoxData(.ComboBoxItems, "EUC-KR (Korean)", "euc-kr", IncrementComboIndex(False, False))
            Call SetComboBoxData(.ComboBoxItems, "EUC-TW (Chinese)", "euc-tw", IncrementComboIndex(False, False))
            Call SetComboBoxData(.ComboBoxItems, "GB2312-80 (Simplified Chinese)", "gb2312-80", IncrementComboIndex(False, False))
            Call SetComboBoxData(.ComboBoxItems, "KSC5601 (Korean)", "ksc5601", IncrementComboIndex(False, False))
            Call SetComboBoxData(.ComboBoxItems, "SHIFT-JIS (Japanese)", "shift-jis", IncrementComboIndex(False, False))

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With
        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem


        i += 1
        SuperParentItemSyntaxPosition += 1
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            .DisplayName = "user name"
            ' Switches end in ":" here, unlike the "-u" and "-p" of the client configuration list.
            .Switch = "-u:"
            .InputControlType = InputControlTypeEnum.TextBox
            ' The only item in this file with a BrowseDialogType.
            .BrowseDialogType = BrowseDialogTypeStruct.Users
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With
        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem

        i += 1
        SuperParentItemSyntaxPosition += 1
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            .DisplayName = "password"
            .Switch = "-p:"
            ' Same dependency pattern as the client list, but it begins with "-u:" to match this
            ' list's user switch; keep the two in step.
            .DependencyPolicies = "-u:^14~24"
            .IsPassword = True
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With
        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem

        i += 1
        SuperParentItemSyntaxPosition += 1
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            ' No Switch: only the typed text and this item's position identify it. The display
            ' text shows both accepted path forms.
            .DisplayName = "\ComputerName\ShareName or ComputerName:/ShareName"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With
        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem

        i += 1
        SuperParentItemSyntaxPosition += 1
        objMyCmdChildItem = InitializeMyCommandItem()
        With objMyCmdChildItem
            .Index = i
            .DisplayName = "drive letter"
            ' TextAndComboBox with a single entry whose value is "*", so a letter can be typed or
            ' "*" picked from the list.
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            Call IncrementComboIndex(True, True)
            Call SetComboBoxData(.ComboBoxItems, "use the first available driver letter", "*", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With
        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objMyCmdChildItem

        ' Built with New rather than InitializeMyCommandItem(), so it carries only the properties
        ' set here plus MyCommandItem's own defaults.
        Dim objHelp As New MyCommandItem
        i += 1
        SuperParentItemSyntaxPosition += 1
        With objHelp
            .Index = i
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Last item, one position after the drive letter; it uses the help colour instead of
            ' colour group 1.
            .SyntaxPosition = SuperParentItemSyntaxPosition
        End With
        ReDim Preserve objItemCol.Item(i)
        objItemCol.Item(i) = objHelp

        ' Fifteen items at indices 0 to 14 give Count 15.
        objItemCol.Count = i + 1

        Return objItemCol
    End Function

End Module
