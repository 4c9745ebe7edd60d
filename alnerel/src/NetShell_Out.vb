''' <summary>
''' Builds the static menu trees of netsh command options for NAP (including its client, reset and
''' show branches), NAP HRA, and the NetIO add branch, each returned as a MyCommandItemCollection. A
''' parent builder calls its child builders and stores their results in SubCommandsCollection, so
''' calling InitializeNetshNAPData or InitializeNetshNetIOAddData builds the whole subtree beneath
''' it. Every item carries a SyntaxPosition that grows by one per level: NAP items use 3, NAP
''' client, reset and show items use 4, and client show items use 5. Items with no sub-collection
''' are marked ExecuteOnDBLClick instead. InitializeNetshNAPHRAData takes its position from the
''' shared counter Declarations.globalNextSyntaxPosition_, so its result depends on how many times
''' that counter was advanced before the call.
''' </summary>
Module NAP_Client_Show
    ''' <summary>
    ''' Returns the seven items under "netsh nap client show". Each one is a leaf that can run on
    ''' double-click, and none has its own sub-collection.
    ''' </summary>
    Public Function InitializeNetshNAPClientShowData() As MyCommandItemCollection
        ' Only one item of this list is picked at a time, so only that item's data is meant to
        ' feed the command, unlike the parameter list built for binding filters.
        InitializeNetshNAPClientShowData.ExtractDataOfSelectedItemOnly = True
        ' -1 is outside the valid slot range 0..Count-1, so the collection starts with no item
        ' selected.
        InitializeNetshNAPClientShowData.CurrentlySelectedItemIndex = -1

        ' j starts at -1 so the first "j = j + 1" makes it 0, the first array slot. After each
        ' block, j is the index of the last item added.
        Dim j As Integer = -1
        Dim m_SyntaxPosition As Integer

        ' Items here sit one level below the client menu, which uses 4, so 5 marks the token after
        ' "show".
        m_SyntaxPosition = 5

        j = j + 1
        ' ReDim Preserve grows the array to j+1 slots and keeps the earlier items. The new
        ' element's fields are then set in place, in the following lines.
        ReDim Preserve InitializeNetshNAPClientShowData.Item(j)
        InitializeNetshNAPClientShowData.Item(j).DisplayName = "Configuration"
        InitializeNetshNAPClientShowData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPClientShowData.Item(j).Switch = "configuration"
        ' Index repeats the array slot, so an item and its position in Item() stay in step as long
        ' as the blocks are added in this order.
        InitializeNetshNAPClientShowData.Item(j).Index = j
        ' Leaf items are flagged to execute directly. The branch items in the parent menus get a
        ' SubCommandsCollection instead.
        InitializeNetshNAPClientShowData.Item(j).ExecuteOnDBLClick = True

        j = j + 1
        ReDim Preserve InitializeNetshNAPClientShowData.Item(j)
        InitializeNetshNAPClientShowData.Item(j).DisplayName = "CSPs"
        InitializeNetshNAPClientShowData.Item(j).FullName = "Cryptographic Service Providers"
        InitializeNetshNAPClientShowData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPClientShowData.Item(j).Switch = "csps"
        InitializeNetshNAPClientShowData.Item(j).Index = j
        InitializeNetshNAPClientShowData.Item(j).ExecuteOnDBLClick = True

        j = j + 1
        ReDim Preserve InitializeNetshNAPClientShowData.Item(j)
        InitializeNetshNAPClientShowData.Item(j).DisplayName = "Group policy"
        InitializeNetshNAPClientShowData.Item(j).FullName = "Group Policy Configuration"
        InitializeNetshNAPClientShowData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPClientShowData.Item(j).Switch = "grouppolicy"
        InitializeNetshNAPClientShowData.Item(j).Index = j
        InitializeNetshNAPClientShowData.Item(j).ExecuteOnDBLClick = True

        j = j + 1
        ReDim Preserve InitializeNetshNAPClientShowData.Item(j)
        InitializeNetshNAPClientShowData.Item(j).DisplayName = "Hashes"
        InitializeNetshNAPClientShowData.Item(j).FullName = "Hash Configuration"
        InitializeNetshNAPClientShowData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPClientShowData.Item(j).Switch = "hashes"
        InitializeNetshNAPClientShowData.Item(j).Index = j
        InitializeNetshNAPClientShowData.Item(j).ExecuteOnDBLClick = True

        j = j + 1
        ReDim Preserve InitializeNetshNAPClientShowData.Item(j)
        InitializeNetshNAPClientShowData.Item(j).DisplayName = "State"
        InitializeNetshNAPClientShowData.Item(j).FullName = "NAP Client State"
        InitializeNetshNAPClientShowData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPClientShowData.Item(j).Switch = "state"
        InitializeNetshNAPClientShowData.Item(j).Index = j
        InitializeNetshNAPClientShowData.Item(j).ExecuteOnDBLClick = True

        j = j + 1
        ReDim Preserve InitializeNetshNAPClientShowData.Item(j)
        ' This help entry emits the word "help" as its switch, while the client menu's help entry
        ' emits "?".
        InitializeNetshNAPClientShowData.Item(j).DisplayName = "Help"
        InitializeNetshNAPClientShowData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPClientShowData.Item(j).Switch = "help"
        InitializeNetshNAPClientShowData.Item(j).Index = j
        InitializeNetshNAPClientShowData.Item(j).ExecuteOnDBLClick = True

        j = j + 1
        ReDim Preserve InitializeNetshNAPClientShowData.Item(j)
        InitializeNetshNAPClientShowData.Item(j).DisplayName = "Trusted srv grp"
        InitializeNetshNAPClientShowData.Item(j).FullName = "Trusted Server Groups"
        InitializeNetshNAPClientShowData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPClientShowData.Item(j).Switch = "trustedservergroup"
        InitializeNetshNAPClientShowData.Item(j).Index = j
        InitializeNetshNAPClientShowData.Item(j).ExecuteOnDBLClick = True

        ' Count is derived from the last index: seven blocks leave j = 6, so Count = 7. Adding or
        ' removing a block keeps Count correct only if the block also increments j.
        InitializeNetshNAPClientShowData.Count = j + 1

    End Function
End Module


Module NAP_Client
    ''' <summary>
    ''' Builds the "netsh nap client" level. Each verb either points to a child collection built by
    ''' its own initializer or, for dump and help, runs directly.
    ''' </summary>
    Public Function InitializeNetshNAPClientData() As MyCommandItemCollection
        InitializeNetshNAPClientData.ExtractDataOfSelectedItemOnly = True
        InitializeNetshNAPClientData.CurrentlySelectedItemIndex = -1

        Dim j As Integer = -1
        Dim m_SyntaxPosition As Integer

        ' Position 4 is one past the NAP level, which uses 3, and one below the show items built
        ' above, which use 5.
        m_SyntaxPosition = 4

        j = j + 1
        ReDim Preserve InitializeNetshNAPClientData.Item(j)
        InitializeNetshNAPClientData.Item(j).DisplayName = "Add"
        InitializeNetshNAPClientData.Item(j).FullName = "Add Configuration Entry"
        InitializeNetshNAPClientData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPClientData.Item(j).Switch = "add"
        InitializeNetshNAPClientData.Item(j).Index = j
        ' Calling the child initializer here builds the whole add subtree immediately, so this
        ' function constructs every client branch each time it runs.
        InitializeNetshNAPClientData.Item(j).SubCommandsCollection = InitializeNetshNAPClientAddData()

        j = j + 1
        ReDim Preserve InitializeNetshNAPClientData.Item(j)
        InitializeNetshNAPClientData.Item(j).DisplayName = "Delete"
        InitializeNetshNAPClientData.Item(j).FullName = "Delete Configuration Entry"
        InitializeNetshNAPClientData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPClientData.Item(j).Switch = "delete"
        InitializeNetshNAPClientData.Item(j).Index = j
        InitializeNetshNAPClientData.Item(j).SubCommandsCollection = InitializeNetshNAPClientDeleteData()

        j = j + 1
        ReDim Preserve InitializeNetshNAPClientData.Item(j)
        InitializeNetshNAPClientData.Item(j).DisplayName = "Dump"
        InitializeNetshNAPClientData.Item(j).FullName = "Display configuration script"
        InitializeNetshNAPClientData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPClientData.Item(j).Switch = "dump"
        InitializeNetshNAPClientData.Item(j).Index = j
        ' Dump has no child list, so it is marked to run as soon as it is chosen.
        InitializeNetshNAPClientData.Item(j).ExecuteOnDBLClick = True

        j = j + 1
        ReDim Preserve InitializeNetshNAPClientData.Item(j)
        InitializeNetshNAPClientData.Item(j).DisplayName = "Export"
        InitializeNetshNAPClientData.Item(j).FullName = "Export Configuration Settings"
        InitializeNetshNAPClientData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPClientData.Item(j).Switch = "export"
        InitializeNetshNAPClientData.Item(j).Index = j
        InitializeNetshNAPClientData.Item(j).SubCommandsCollection = InitializeNetshNAPClientExportData()

        j = j + 1
        ReDim Preserve InitializeNetshNAPClientData.Item(j)
        InitializeNetshNAPClientData.Item(j).DisplayName = "Help"
        InitializeNetshNAPClientData.Item(j).SyntaxPosition = m_SyntaxPosition
        ' Here the help entry uses "?" as its switch text, not "help".
        InitializeNetshNAPClientData.Item(j).Switch = "?"
        InitializeNetshNAPClientData.Item(j).Index = j
        InitializeNetshNAPClientData.Item(j).ExecuteOnDBLClick = True

        j = j + 1
        ReDim Preserve InitializeNetshNAPClientData.Item(j)
        InitializeNetshNAPClientData.Item(j).DisplayName = "Import"
        InitializeNetshNAPClientData.Item(j).FullName = "Import Configuration Settings"
        InitializeNetshNAPClientData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPClientData.Item(j).Switch = "import"
        InitializeNetshNAPClientData.Item(j).Index = j
        InitializeNetshNAPClientData.Item(j).SubCommandsCollection = InitializeNetshNAPClientImportData()

        j = j + 1
        ReDim Preserve InitializeNetshNAPClientData.Item(j)
        InitializeNetshNAPClientData.Item(j).DisplayName = "Rename"
        InitializeNetshNAPClientData.Item(j).FullName = "Rename Configuration"
        InitializeNetshNAPClientData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPClientData.Item(j).Switch = "rename"
        InitializeNetshNAPClientData.Item(j).Index = j
        InitializeNetshNAPClientData.Item(j).SubCommandsCollection = InitializeNetshNAPClientRenameData()

        j = j + 1
        ReDim Preserve InitializeNetshNAPClientData.Item(j)
        InitializeNetshNAPClientData.Item(j).DisplayName = "Reset"
        InitializeNetshNAPClientData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPClientData.Item(j).Switch = "reset"
        InitializeNetshNAPClientData.Item(j).Index = j
        InitializeNetshNAPClientData.Item(j).SubCommandsCollection = InitializeNetshNAPClientResetData()

        j = j + 1
        ReDim Preserve InitializeNetshNAPClientData.Item(j)
        InitializeNetshNAPClientData.Item(j).DisplayName = "Set"
        InitializeNetshNAPClientData.Item(j).FullName = "Set Configuration Settings"
        InitializeNetshNAPClientData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPClientData.Item(j).Switch = "set"
        InitializeNetshNAPClientData.Item(j).Index = j
        InitializeNetshNAPClientData.Item(j).SubCommandsCollection = InitializeNetshNAPClientSetData()

        j = j + 1
        ReDim Preserve InitializeNetshNAPClientData.Item(j)
        InitializeNetshNAPClientData.Item(j).DisplayName = "Show"
        InitializeNetshNAPClientData.Item(j).FullName = "Show Configuration and State Information"
        InitializeNetshNAPClientData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPClientData.Item(j).Switch = "show"
        InitializeNetshNAPClientData.Item(j).Index = j
        ' Show reuses InitializeNetshNAPClientShowData from this file, which is why those items
        ' sit at position 5.
        InitializeNetshNAPClientData.Item(j).SubCommandsCollection = InitializeNetshNAPClientShowData()

        ' Ten blocks leave j = 9, which gives Count = 10.
        InitializeNetshNAPClientData.Count = j + 1

    End Function
End Module


Module NAP_HRA
    ''' <summary>
    ''' Builds the NAP HRA option list: server, profile and help, all leaves sharing one syntax
    ''' position drawn from a global counter.
    ''' </summary>
    Public Function InitializeNetshNAPHRAData() As MyCommandItemCollection
        InitializeNetshNAPHRAData.ExtractDataOfSelectedItemOnly = True
        InitializeNetshNAPHRAData.CurrentlySelectedItemIndex = -1

        Dim j As Integer = -1

        ' Advances the shared counter before reading it. If the counter held 6, this list uses 7,
        ' and a second call would use 8, so the order and number of calls decide the positions.
        Declarations.globalNextSyntaxPosition_ = Declarations.globalNextSyntaxPosition_ + 1

        ' The captured value is used for all three items, so they share one position even though
        ' the counter is written again below.
        Dim m_SyntaxPosition As Integer = Declarations.globalNextSyntaxPosition_

        j = j + 1
        ' Writes back the value just read. The counter therefore stays at m_SyntaxPosition after
        ' the call instead of moving on per item.
        Declarations.globalNextSyntaxPosition_ = m_SyntaxPosition
        ReDim Preserve InitializeNetshNAPHRAData.Item(j)
        InitializeNetshNAPHRAData.Item(j).DisplayName = "server"
        InitializeNetshNAPHRAData.Item(j).FullName = "display, reset, back up, or restore your HRA server configuration"
        InitializeNetshNAPHRAData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPHRAData.Item(j).Switch = "server"
        InitializeNetshNAPHRAData.Item(j).Index = j
        InitializeNetshNAPHRAData.Item(j).ExecuteOnDBLClick = True

        j = j + 1
        Declarations.globalNextSyntaxPosition_ = m_SyntaxPosition
        ReDim Preserve InitializeNetshNAPHRAData.Item(j)
        InitializeNetshNAPHRAData.Item(j).DisplayName = "profile"
        InitializeNetshNAPHRAData.Item(j).FullName = "configure servers running Active Directory Certificate Services that HRA uses to request health certificates"
        InitializeNetshNAPHRAData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPHRAData.Item(j).Switch = "profile"
        InitializeNetshNAPHRAData.Item(j).Index = j
        InitializeNetshNAPHRAData.Item(j).ExecuteOnDBLClick = True

        j = j + 1
        Declarations.globalNextSyntaxPosition_ = m_SyntaxPosition
        ReDim Preserve InitializeNetshNAPHRAData.Item(j)
        InitializeNetshNAPHRAData.Item(j).DisplayName = "Help"
        InitializeNetshNAPHRAData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPHRAData.Item(j).Switch = "?"
        InitializeNetshNAPHRAData.Item(j).Index = j
        InitializeNetshNAPHRAData.Item(j).ExecuteOnDBLClick = True

        ' Three items give j = 2 and Count = 3.
        InitializeNetshNAPHRAData.Count = j + 1
    End Function
End Module


Module NAP_Reset
    ''' <summary>
    ''' Builds the "netsh nap reset" choices: configuration and help, both executing on double-click
    ''' at position 4.
    ''' </summary>
    Public Function InitializeNetshNAPResetData() As MyCommandItemCollection
        InitializeNetshNAPResetData.ExtractDataOfSelectedItemOnly = True
        InitializeNetshNAPResetData.CurrentlySelectedItemIndex = -1

        Dim j As Integer = -1
        Dim m_SyntaxPosition As Integer

        ' Position 4 matches the reset verb's own level in the NAP menu (3) plus one.
        m_SyntaxPosition = 4

        j = j + 1
        ReDim Preserve InitializeNetshNAPResetData.Item(j)
        InitializeNetshNAPResetData.Item(j).DisplayName = "Configuration"
        InitializeNetshNAPResetData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPResetData.Item(j).Switch = "configuration"
        InitializeNetshNAPResetData.Item(j).Index = j
        InitializeNetshNAPResetData.Item(j).ExecuteOnDBLClick = True

        j = j + 1
        ReDim Preserve InitializeNetshNAPResetData.Item(j)
        InitializeNetshNAPResetData.Item(j).DisplayName = "Help"
        InitializeNetshNAPResetData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPResetData.Item(j).Switch = "help"
        InitializeNetshNAPResetData.Item(j).Index = j
        InitializeNetshNAPResetData.Item(j).ExecuteOnDBLClick = True

        ' Two items give Count = 2.
        InitializeNetshNAPResetData.Count = j + 1

    End Function
End Module


Module NAP_Show
    ''' <summary>
    ''' Builds the "netsh nap show" choices with the same shape and position as the reset list
    ''' above.
    ''' </summary>
    Public Function InitializeNetshNAPShowData() As MyCommandItemCollection
        InitializeNetshNAPShowData.ExtractDataOfSelectedItemOnly = True
        InitializeNetshNAPShowData.CurrentlySelectedItemIndex = -1

        Dim j As Integer = -1
        Dim m_SyntaxPosition As Integer

        m_SyntaxPosition = 4

        j = j + 1
        ReDim Preserve InitializeNetshNAPShowData.Item(j)
        InitializeNetshNAPShowData.Item(j).DisplayName = "Configuration"
        InitializeNetshNAPShowData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPShowData.Item(j).Switch = "configuration"
        InitializeNetshNAPShowData.Item(j).Index = j
        InitializeNetshNAPShowData.Item(j).ExecuteOnDBLClick = True

        j = j + 1
        ReDim Preserve InitializeNetshNAPShowData.Item(j)
        InitializeNetshNAPShowData.Item(j).DisplayName = "Help"
        InitializeNetshNAPShowData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPShowData.Item(j).Switch = "help"
        InitializeNetshNAPShowData.Item(j).Index = j
        InitializeNetshNAPShowData.Item(j).ExecuteOnDBLClick = True

        ' Two items give Count = 2.
        InitializeNetshNAPShowData.Count = j + 1

    End Function
End Module


Module NAP
    ''' <summary>
    ''' Root of the NAP tree. Building it also builds the client, reset and show subtrees through
    ''' the nested initializer calls.
    ''' </summary>
    Public Function InitializeNetshNAPData() As MyCommandItemCollection
        InitializeNetshNAPData.ExtractDataOfSelectedItemOnly = True
        InitializeNetshNAPData.CurrentlySelectedItemIndex = -1

        Dim j As Integer = -1
        Dim m_SyntaxPosition As Integer

        ' Position 3 is the shallowest level in this file, and every child builder uses a higher
        ' fixed value.
        m_SyntaxPosition = 3

        j = j + 1
        ReDim Preserve InitializeNetshNAPData.Item(j)
        InitializeNetshNAPData.Item(j).DisplayName = "Client"
        InitializeNetshNAPData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPData.Item(j).Switch = "client"
        InitializeNetshNAPData.Item(j).Index = j
        ' Pulls in the full client menu, which in turn pulls in its show list and the other client
        ' verb lists.
        InitializeNetshNAPData.Item(j).SubCommandsCollection = InitializeNetshNAPClientData()

        j = j + 1
        ReDim Preserve InitializeNetshNAPData.Item(j)
        InitializeNetshNAPData.Item(j).DisplayName = "Dump"
        InitializeNetshNAPData.Item(j).FullName = "Display configuration script"
        InitializeNetshNAPData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPData.Item(j).Switch = "dump"
        InitializeNetshNAPData.Item(j).Index = j
        InitializeNetshNAPData.Item(j).ExecuteOnDBLClick = True

        j = j + 1
        ReDim Preserve InitializeNetshNAPData.Item(j)
        InitializeNetshNAPData.Item(j).DisplayName = "Help"
        InitializeNetshNAPData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPData.Item(j).Switch = "help"
        InitializeNetshNAPData.Item(j).Index = j
        InitializeNetshNAPData.Item(j).ExecuteOnDBLClick = True

        j = j + 1
        ReDim Preserve InitializeNetshNAPData.Item(j)
        InitializeNetshNAPData.Item(j).DisplayName = "Reset"
        InitializeNetshNAPData.Item(j).FullName = "Reset NAP Configuration"
        InitializeNetshNAPData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPData.Item(j).Switch = "reset"
        InitializeNetshNAPData.Item(j).Index = j
        ' Points to the reset list from NAP_Reset, not the client-level reset initializer used in
        ' the client menu.
        InitializeNetshNAPData.Item(j).SubCommandsCollection = InitializeNetshNAPResetData()

        j = j + 1
        ReDim Preserve InitializeNetshNAPData.Item(j)
        InitializeNetshNAPData.Item(j).DisplayName = "Show"
        InitializeNetshNAPData.Item(j).FullName = "Show Configuration and State Information"
        InitializeNetshNAPData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNAPData.Item(j).Switch = "show"
        InitializeNetshNAPData.Item(j).Index = j
        InitializeNetshNAPData.Item(j).SubCommandsCollection = InitializeNetshNAPShowData()

        ' Five items give j = 4 and Count = 5.
        InitializeNetshNAPData.Count = j + 1


    End Function
End Module


Module NetIO_Add_BindingFilter
    ''' <summary>
    ''' Builds the parameter form for "netsh netio add bindingfilter". Unlike the menus above, each
    ''' item is an input field, and the fields together make up the command.
    ''' </summary>
    Public Function InitializeNetshNetIOAddBindingFilterData() As MyCommandItemCollection

        ' False because every filled parameter, not just the one selected, contributes text to the
        ' command.
        InitializeNetshNetIOAddBindingFilterData.ExtractDataOfSelectedItemOnly = False
        ' Marks this list as a leaf level of the tree, where no further sub-collections follow.
        InitializeNetshNetIOAddBindingFilterData.IsEndOfBranch = True
        InitializeNetshNetIOAddBindingFilterData.CurrentlySelectedItemIndex = -1

        Dim [MyCommandItem] As New MyCommandItem
        Dim j As Integer = -1
        ' Starts at 4 and is incremented before each item, so the parameters get positions npi=5,
        ' client=6, provider=7, type=8, store=9 and help=10.
        Dim m_SyntaxPosition As Integer = 4

        ' Each parameter starts from the item returned by Functions.InitializeMyCommandItem rather
        ' than from a bare New, so it carries whatever defaults that function sets.
        [MyCommandItem] = Functions.InitializeMyCommandItem()
        j = j + 1
        m_SyntaxPosition = m_SyntaxPosition + 1

        [MyCommandItem].Index = j
        [MyCommandItem].DisplayName = "network programming interface (GUID/Name)"
        ' The switch ends in "=" so the entered text is appended directly after it.
        [MyCommandItem].Switch = "npi="
        [MyCommandItem].InputControlType = Declarations.InputControlTypeEnum.TextBox
        [MyCommandItem].IsRequired = True
        ' The entered text is meant to be quoted automatically, which keeps names with spaces as
        ' one argument.
        [MyCommandItem].AutoQuote = True
        ' The value is joined onto the preceding switch text, producing a single token such as
        ' npi=value.
        [MyCommandItem].ConcatenateTextValueToPrevText = True
        ' The first five parameters share one group background color, which sets them apart from
        ' the help item below.
        [MyCommandItem].PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        [MyCommandItem].SyntaxPosition = m_SyntaxPosition

        ReDim Preserve InitializeNetshNetIOAddBindingFilterData.Item(j)
        ' The whole configured item is copied into the slot after the array grows. This differs
        ' from the menu builders, which set fields on the slot directly.
        InitializeNetshNetIOAddBindingFilterData.Item(j) = [MyCommandItem]

        [MyCommandItem] = Functions.InitializeMyCommandItem()
        j = j + 1
        m_SyntaxPosition = m_SyntaxPosition + 1

        [MyCommandItem].Index = j
        [MyCommandItem].DisplayName = "Client (GUID/Name)"
        [MyCommandItem].Switch = "client="
        [MyCommandItem].InputControlType = Declarations.InputControlTypeEnum.TextBox
        [MyCommandItem].IsRequired = True
        [MyCommandItem].AutoQuote = True
        [MyCommandItem].ConcatenateTextValueToPrevText = True
        [MyCommandItem].PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        [MyCommandItem].SyntaxPosition = m_SyntaxPosition

        ReDim Preserve InitializeNetshNetIOAddBindingFilterData.Item(j)
        InitializeNetshNetIOAddBindingFilterData.Item(j) = [MyCommandItem]

        [MyCommandItem] = Functions.InitializeMyCommandItem()
        j = j + 1
        m_SyntaxPosition = m_SyntaxPosition + 1

        [MyCommandItem].Index = j
        [MyCommandItem].DisplayName = "Provider (GUID/Name)"
        [MyCommandItem].Switch = "provider="
        [MyCommandItem].InputControlType = Declarations.InputControlTypeEnum.TextBox
        [MyCommandItem].IsRequired = True
        [MyCommandItem].AutoQuote = True
        [MyCommandItem].ConcatenateTextValueToPrevText = True
        [MyCommandItem].PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        [MyCommandItem].SyntaxPosition = m_SyntaxPosition

        ReDim Preserve InitializeNetshNetIOAddBindingFilterData.Item(j)
        InitializeNetshNetIOAddBindingFilterData.Item(j) = [MyCommandItem]

        [MyCommandItem] = Functions.InitializeMyCommandItem()
        j = j + 1
        m_SyntaxPosition = m_SyntaxPosition + 1

        [MyCommandItem].Index = j
        [MyCommandItem].DisplayName = "Type"
        [MyCommandItem].Switch = "type="
        [MyCommandItem].InputControlType = Declarations.InputControlTypeEnum.ComboBox
        ' Allocates exactly two combo slots (0 and 1), matching Count = 2 and the two choices that
        ' follow.
        ReDim [MyCommandItem].ComboBoxItems.Item(1)
        [MyCommandItem].ComboBoxItems.Count = 2

        ' Called once with True before any entries are filled. The slots written below are
        ' whatever the following False calls return, so the two DisplayName/Switch pairs must
        ' resolve to slots 0 and 1.
        Declarations.IncrementComboIndex(True, True)
        ' DisplayName and Switch for one entry each get their index from a separate
        ' IncrementComboIndex call, so which slot each field lands in depends on how that function
        ' counts.
        [MyCommandItem].ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "The specified client may not bind to the provider"
        [MyCommandItem].ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "block"

        [MyCommandItem].ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Only the specified client may bind to the provider. (default)"
        [MyCommandItem].ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "singleclient"
        [MyCommandItem].ConcatenateTextValueToPrevText = True
        [MyCommandItem].PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        [MyCommandItem].SyntaxPosition = m_SyntaxPosition

        ReDim Preserve InitializeNetshNetIOAddBindingFilterData.Item(j)
        InitializeNetshNetIOAddBindingFilterData.Item(j) = [MyCommandItem]

        [MyCommandItem] = Functions.InitializeMyCommandItem()
        j = j + 1
        m_SyntaxPosition = m_SyntaxPosition + 1

        [MyCommandItem].Index = j
        [MyCommandItem].DisplayName = "Store"
        [MyCommandItem].Switch = "store="
        [MyCommandItem].InputControlType = Declarations.InputControlTypeEnum.ComboBox
        ReDim [MyCommandItem].ComboBoxItems.Item(1)
        [MyCommandItem].ComboBoxItems.Count = 2

        ' Same combo setup as for type, here for the two store choices.
        Declarations.IncrementComboIndex(True, True)
        [MyCommandItem].ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Filter will disappear on next boot"
        [MyCommandItem].ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "active"

        [MyCommandItem].ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Filter will be persistent (Default)"
        [MyCommandItem].ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "persistent"
        [MyCommandItem].ConcatenateTextValueToPrevText = True
        [MyCommandItem].PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        [MyCommandItem].SyntaxPosition = m_SyntaxPosition

        ReDim Preserve InitializeNetshNetIOAddBindingFilterData.Item(j)
        InitializeNetshNetIOAddBindingFilterData.Item(j) = [MyCommandItem]

        ' The help item is created with New instead of InitializeMyCommandItem, so it starts from
        ' plain default field values and gets only the fields set below.
        Dim [MyHelpCommandItem] As New MyCommandItem

        j = j + 1
        m_SyntaxPosition = m_SyntaxPosition + 1
        ' Help still advances j and the syntax position, so it takes slot 5 and position 10.
        [MyHelpCommandItem].Index = j
        [MyHelpCommandItem].DisplayName = "Help"
        [MyHelpCommandItem].Switch = "?"
        [MyHelpCommandItem].ExecuteOnDBLClick = True
        ' Help uses its own background color, distinct from the parameter group color.
        [MyHelpCommandItem].PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        ' Flagged as the help item so it can be told apart from the input parameters in this
        ' end-of-branch list.
        [MyHelpCommandItem].IsHelpItem = True
        [MyHelpCommandItem].SyntaxPosition = m_SyntaxPosition

        ReDim Preserve InitializeNetshNetIOAddBindingFilterData.Item(j)
        InitializeNetshNetIOAddBindingFilterData.Item(j) = [MyHelpCommandItem]

        ' Six items (five parameters plus help) leave j = 5, so Count = 6.
        InitializeNetshNetIOAddBindingFilterData.Count = j + 1

    End Function
End Module

Module NetIO_Add
    ''' <summary>
    ''' Builds the "netsh netio add" menu, whose binding filter entry opens the parameter form built
    ''' above.
    ''' </summary>
    Public Function InitializeNetshNetIOAddData() As MyCommandItemCollection
        InitializeNetshNetIOAddData.ExtractDataOfSelectedItemOnly = True
        InitializeNetshNetIOAddData.CurrentlySelectedItemIndex = -1

        Dim j As Integer = -1
        Dim m_SyntaxPosition As Integer


        ' Position 4 is one below the binding filter parameters, which start at 5.
        m_SyntaxPosition = 4

        j = j + 1
        ReDim Preserve InitializeNetshNetIOAddData.Item(j)
        InitializeNetshNetIOAddData.Item(j).DisplayName = "Binding filter"
        InitializeNetshNetIOAddData.Item(j).SyntaxPosition = m_SyntaxPosition
        InitializeNetshNetIOAddData.Item(j).Switch = "bindingfilter"
        InitializeNetshNetIOAddData.Item(j).Index = j
        ' The binding filter item gets its parameter list as a sub-collection, so it is not marked
        ' to execute on double-click.
        InitializeNetshNetIOAddData.Item(j).SubCommandsCollection = InitializeNetshNetIOAddBindingFilterData()

        j = j + 1
        ReDim Preserve InitializeNetshNetIOAddData.Item(j)
        InitializeNetshNetIOAddData.Item(j).DisplayName = "Help"
        InitializeNetshNetIOAddData.Item(j).SyntaxPosition = m_SyntaxPosition
        ' This help entry emits "?" as its switch.
        InitializeNetshNetIOAddData.Item(j).Switch = "?"
        InitializeNetshNetIOAddData.Item(j).Index = j
        InitializeNetshNetIOAddData.Item(j).ExecuteOnDBLClick = True

        ' Two items give Count = 2.
        InitializeNetshNetIOAddData.Count = j + 1
    End Function
End Module
