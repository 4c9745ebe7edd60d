''' <summary>
''' Builds the menu tree for the netsh p2p idmanager context as nested MyCommandItemCollection
''' values. The root builder lists delete, dump, help and show. The delete and show builders list
''' their sub-commands, and each leaf builder lists the input fields and a help entry for one
''' command. Each builder fills its function-named return value, grows the Item array by one slot
''' per entry with ReDim Preserve, and sets Count to the last index plus one. Calling the root
''' builder runs the whole tree, because a branch builder calls a child builder while filling the
''' entry that holds the child collection. All builders share the counter globalNextSyntaxPosition_:
''' each bumps it once on entry, branch builders reset it to their own base before each entry, and
''' leaf builders number their entries upward from it without writing it back.
''' </summary>
Module P2P_IDManager_Delete_Identity
    ''' <summary>
    ''' Builds the delete-identity leaf: a required identity field whose combo offers an
    ''' all-identities entry, a quiet checkbox, and a help entry, in that order.
    ''' </summary>
    Function InitializeNetshP2PIDManagerDeleteIdentityData() As MyCommandItemCollection
        '
        '
        InitializeNetshP2PIDManagerDeleteIdentityData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshP2PIDManagerDeleteIdentityData.IsEndOfBranch = True
        ' Kept at -1 because entry indexes start at 0, so -1 cannot match a real entry.
        InitializeNetshP2PIDManagerDeleteIdentityData.CurrentlySelectedItemIndex = -1  ' No item has been selected yet
        '
        '
        '
        Dim NewItem As New MyCommandItem
        ' Starts at -1 so the first += 1 gives index 0. After the last entry it holds the highest
        ' index, which the Count line turns into the number of entries.
        Dim NewItemIndex As Integer = -1

        globalNextSyntaxPosition_ += 1
        ' Taking one number from the shared counter reserves this builder's base, and the entries
        ' then use base + 1, base + 2 and base + 3. Example: a counter at 10 becomes 11, and the
        ' identity, quiet and help entries get syntax positions 12, 13 and 14. The counter itself
        ' stays at 11.
        Dim ItemSyntaxPosition As Integer = globalNextSyntaxPosition_

        ' Input entries start from the value InitializeMyCommandItem returns, while the help entry
        ' further down is created with New instead.
        NewItem = InitializeMyCommandItem()
        NewItemIndex += 1  ' ++ -- Item # 1 -- ++
        ItemSyntaxPosition += 1
        '
        '
        NewItem.Index = NewItemIndex
        NewItem.DisplayName = "Identity (P2P ID)"
        ' The identity fields of the show groups and show identities builders in this file carry
        ' the same 45.
        NewItem.SharedValuesGroupIndex = 45
        ' Paired with the ComboBox entries defined just below. IsRequired and AutoQuote are set
        ' for this field only, not for the quiet checkbox.
        NewItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        NewItem.IsRequired = True
        NewItem.AutoQuote = True
        '
        ' Define the items of the associated ComboBox
        ' 
        IncrementComboIndex(True, True)
        SetComboBoxData(NewItem.ComboBoxItems, "All identities", "all", IncrementComboIndex())
        '
        NewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Entries are numbered in the order they are added, so the identity field (base + 1)
        ' precedes quiet (base + 2) and help (base + 3).
        NewItem.SyntaxPosition = ItemSyntaxPosition
        With InitializeNetshP2PIDManagerDeleteIdentityData
            ' Grows the array to NewItemIndex + 1 slots and keeps the earlier entries. For the
            ' first entry this creates slot 0.
            ReDim Preserve .Item(NewItemIndex)
            ' The entry is stored only after all its fields are set. The next input entry then
            ' starts over from a new InitializeMyCommandItem result rather than from this one.
            .Item(NewItemIndex) = NewItem
        End With
        '
        '
        '
        NewItem = InitializeMyCommandItem()
        ' Index follows the array slot, so in this builder an entry's Index always equals its
        ' position in Item.
        NewItemIndex += 1   ' ++ -- Item # 2 -- ++
        ItemSyntaxPosition += 1
        '
        '
        NewItem.Index = NewItemIndex
        NewItem.DisplayName = "Quiet Mode"
        NewItem.Switch = "quiet"
        ' A checkbox with a Switch but no value text. Unlike the identity field, it is not marked
        ' required.
        NewItem.InputControlType = InputControlTypeEnum.CheckBox
        NewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        NewItem.SyntaxPosition = ItemSyntaxPosition
        With InitializeNetshP2PIDManagerDeleteIdentityData
            ReDim Preserve .Item(NewItemIndex)
            .Item(NewItemIndex) = NewItem
        End With
        '
        '
        ' 
        ' ++---------------------++
        ' || Help item - Section ||
        ' ++---------------------++
        '
        Dim NewHelpItem As New MyCommandItem
        NewItemIndex += 1  ' ++-------- Item # 3 (Help) --------++
        ItemSyntaxPosition += 1
        '
        NewHelpItem.Index = NewItemIndex
        NewHelpItem.DisplayName = "Help"
        NewHelpItem.Switch = "?"
        ' Every entry in this file that sets ExecuteOnDBLClick has no SubCommandsCollection: this
        ' help entry here, and the help, dump and statistics entries in the branch builders.
        NewHelpItem.ExecuteOnDBLClick = True
        NewHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        NewHelpItem.IsHelpItem = True
        NewHelpItem.SyntaxPosition = ItemSyntaxPosition
        With InitializeNetshP2PIDManagerDeleteIdentityData
            ReDim Preserve .Item(NewItemIndex)
            .Item(NewItemIndex) = NewHelpItem
        End With
        '
        ' ++-----------------------------------++
        ' || <Element Count>                   ||
        ' || Add a count of 1 to the NEXT      ||
        ' || (available) element of the array, ||
        ' || NOT its current index.            ||
        ' ++-----------------------------------++
        '
        With InitializeNetshP2PIDManagerDeleteIdentityData
            ' With three entries the last index is 2, so Count is 3.
            .Count = NewItemIndex + 1
        End With
    End Function
End Module
Module P2P_IDManager_Delete
    ''' <summary>
    ''' Builds the delete branch with group, help and identity entries. Group and identity get their
    ''' sub-command collections from other builders, called while each entry is filled.
    ''' </summary>
    Function InitializeNetshP2PIDManagerDeleteData() As MyCommandItemCollection
        Dim NewItemIndex As Integer = -1
        globalNextSyntaxPosition_ += 1
        ' All three entries of this branch share the one number taken here. Example: a counter at
        ' 5 becomes 6, and group, help and identity all get SyntaxPosition 6.
        Dim ItemSyntaxPosition As Integer = globalNextSyntaxPosition_
        ' 
        ' ++----------------------------------------------++
        ' || <ReDim>                                      ||
        ' || Please note that the "ReDim" command          ||
        ' || preserves whatever the old contents of the   ||
        ' || array were. If you don't require (or do not  ||
        ' || want) this behavior just set the array to    ||
        ' || "Nothing" before "ReDim"ing it. (Ref.: VB    ||
        ' || Help Index -- Keyword: "Nothing").           ||
        ' ++----------------------------------------------++
        '
        InitializeNetshP2PIDManagerDeleteData.ExtractDataOfSelectedItemOnly = True
        InitializeNetshP2PIDManagerDeleteData.CurrentlySelectedItemIndex = -1  ' No item has been selected yet
        '
        '
        '
        NewItemIndex += 1   ' ++ -- Item # 1 -- ++
        ' Resetting the counter to this builder's base before every entry means each child builder
        ' called below starts from the same value. Example: with base 6, the group builder bumps
        ' the counter to 7 and numbers from there. The next reset puts it back to 6, so the
        ' identity builder also bumps to 7, and its entries get 8, 9 and 10.
        globalNextSyntaxPosition_ = ItemSyntaxPosition
        ' Branch entries are filled in place on the array slot rather than through a separate
        ' NewItem value, so no InitializeMyCommandItem result is used for them.
        ReDim Preserve InitializeNetshP2PIDManagerDeleteData.Item(NewItemIndex)
        InitializeNetshP2PIDManagerDeleteData.Item(NewItemIndex).DisplayName = "Group"
        InitializeNetshP2PIDManagerDeleteData.Item(NewItemIndex).SyntaxPosition = ItemSyntaxPosition
        InitializeNetshP2PIDManagerDeleteData.Item(NewItemIndex).Switch = "group"
        InitializeNetshP2PIDManagerDeleteData.Item(NewItemIndex).Index = NewItemIndex
        ' The child collection is built right here, so the group builder runs, and moves the
        ' shared counter, before the next entry is added.
        InitializeNetshP2PIDManagerDeleteData.Item(NewItemIndex).SubCommandsCollection = InitializeNetshP2PIDManagerDeleteGroupData()
        '
        '
        ' 
        ' ++------------------------++
        ' || <SubMenu> Menu Items   ||
        ' || "Please see Sub Module"||
        ' || >>                     ||
        ' ++------------------------++
        '
        '
        NewItemIndex += 1   ' ++ -- Item # 2 -- ++
        globalNextSyntaxPosition_ = ItemSyntaxPosition
        ReDim Preserve InitializeNetshP2PIDManagerDeleteData.Item(NewItemIndex)
        InitializeNetshP2PIDManagerDeleteData.Item(NewItemIndex).DisplayName = "Help"
        InitializeNetshP2PIDManagerDeleteData.Item(NewItemIndex).SyntaxPosition = ItemSyntaxPosition
        InitializeNetshP2PIDManagerDeleteData.Item(NewItemIndex).Switch = "?"
        InitializeNetshP2PIDManagerDeleteData.Item(NewItemIndex).Index = NewItemIndex
        ' The help entry of a branch sets only ExecuteOnDBLClick, not IsHelpItem or a background
        ' color as the leaf help entries do.
        InitializeNetshP2PIDManagerDeleteData.Item(NewItemIndex).ExecuteOnDBLClick = True
        '
        '
        ' 
        ' ++------------------------++
        ' || <Simple> Menu Items    ||
        ' || "Please see Sub Module"||
        ' || >>                     ||
        ' ++------------------------++
        '
        '
        NewItemIndex += 1   ' ++ -- Item # 3 -- ++
        globalNextSyntaxPosition_ = ItemSyntaxPosition
        ReDim Preserve InitializeNetshP2PIDManagerDeleteData.Item(NewItemIndex)
        InitializeNetshP2PIDManagerDeleteData.Item(NewItemIndex).DisplayName = "Identity"
        InitializeNetshP2PIDManagerDeleteData.Item(NewItemIndex).SyntaxPosition = ItemSyntaxPosition
        InitializeNetshP2PIDManagerDeleteData.Item(NewItemIndex).Switch = "identity"
        InitializeNetshP2PIDManagerDeleteData.Item(NewItemIndex).Index = NewItemIndex
        ' No reset follows this last child call, so the counter is left where the identity builder
        ' set it, at base + 1.
        InitializeNetshP2PIDManagerDeleteData.Item(NewItemIndex).SubCommandsCollection = InitializeNetshP2PIDManagerDeleteIdentityData()
        '
        With InitializeNetshP2PIDManagerDeleteData
            ' Three entries, last index 2, Count 3.
            .Count = NewItemIndex + 1
        End With
    End Function
End Module
Module P2P_IDManager_Show_Groups
    ''' <summary>
    ''' Builds the show-groups leaf: the same required identity field with the all entry as the
    ''' delete-identity leaf, an expired checkbox and a help entry.
    ''' </summary>
    Function InitializeNetshP2PIDManagerShowGroupsData() As MyCommandItemCollection
        '
        '
        InitializeNetshP2PIDManagerShowGroupsData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshP2PIDManagerShowGroupsData.IsEndOfBranch = True
        InitializeNetshP2PIDManagerShowGroupsData.CurrentlySelectedItemIndex = -1  ' No item has been selected yet
        '
        '
        '
        Dim NewItem As New MyCommandItem
        Dim NewItemIndex As Integer = -1

        globalNextSyntaxPosition_ += 1
        Dim ItemSyntaxPosition As Integer = globalNextSyntaxPosition_

        NewItem = InitializeMyCommandItem()
        NewItemIndex += 1  ' ++ -- Item # 1 -- ++
        ' As in the delete-identity leaf, the identity field takes base + 1, and the expired and
        ' help entries take the next two numbers.
        ItemSyntaxPosition += 1
        '
        '
        NewItem.Index = NewItemIndex
        NewItem.DisplayName = "Identity (P2P ID)"
        ' Same 45 as the other identity fields in this file.
        NewItem.SharedValuesGroupIndex = 45
        NewItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        NewItem.IsRequired = True
        NewItem.AutoQuote = True
        '
        ' Define the items of the associated ComboBox
        ' 
        IncrementComboIndex(True, True)
        SetComboBoxData(NewItem.ComboBoxItems, "All identities", "all", IncrementComboIndex())
        '
        NewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        NewItem.SyntaxPosition = ItemSyntaxPosition
        With InitializeNetshP2PIDManagerShowGroupsData
            ReDim Preserve .Item(NewItemIndex)
            .Item(NewItemIndex) = NewItem
        End With
        '
        '
        '
        NewItem = InitializeMyCommandItem()
        NewItemIndex += 1   ' ++ -- Item # 2 -- ++
        ItemSyntaxPosition += 1
        '
        '
        NewItem.Index = NewItemIndex
        NewItem.DisplayName = "Expired"
        NewItem.Switch = "expired"
        ' Expired is optional, so IsRequired is not set.
        NewItem.InputControlType = InputControlTypeEnum.CheckBox
        NewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        NewItem.SyntaxPosition = ItemSyntaxPosition
        With InitializeNetshP2PIDManagerShowGroupsData
            ReDim Preserve .Item(NewItemIndex)
            .Item(NewItemIndex) = NewItem
        End With
        '
        '
        ' 
        ' ++---------------------++
        ' || Help item - Section ||
        ' ++---------------------++
        '
        Dim NewHelpItem As New MyCommandItem
        NewItemIndex += 1  ' ++-------- Item # 3 (Help) --------++
        ItemSyntaxPosition += 1
        '
        NewHelpItem.Index = NewItemIndex
        NewHelpItem.DisplayName = "Help"
        NewHelpItem.Switch = "?"
        NewHelpItem.ExecuteOnDBLClick = True
        NewHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        NewHelpItem.IsHelpItem = True
        NewHelpItem.SyntaxPosition = ItemSyntaxPosition
        With InitializeNetshP2PIDManagerShowGroupsData
            ReDim Preserve .Item(NewItemIndex)
            .Item(NewItemIndex) = NewHelpItem
        End With
        '
        ' ++-----------------------------------++
        ' || <Element Count>                   ||
        ' || Add a count of 1 to the NEXT      ||
        ' || (available) element of the array, ||
        ' || NOT its current index.            ||
        ' ++-----------------------------------++
        '
        With InitializeNetshP2PIDManagerShowGroupsData
            ' Three entries, last index 2, Count 3.
            .Count = NewItemIndex + 1
        End With
    End Function
End Module
Module P2P_IDManager_Show_Identities
    ''' <summary>
    ''' Builds the show-identities leaf with only the required identity field and help. The help
    ''' entry therefore takes index 1 and position base + 2.
    ''' </summary>
    Function InitializeNetshP2PIDManagerShowIdentitiesData() As MyCommandItemCollection
        '
        '
        InitializeNetshP2PIDManagerShowIdentitiesData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshP2PIDManagerShowIdentitiesData.IsEndOfBranch = True
        InitializeNetshP2PIDManagerShowIdentitiesData.CurrentlySelectedItemIndex = -1  ' No item has been selected yet
        '
        '
        '
        Dim NewItem As New MyCommandItem
        Dim NewItemIndex As Integer = -1

        globalNextSyntaxPosition_ += 1
        Dim ItemSyntaxPosition As Integer = globalNextSyntaxPosition_

        NewItem = InitializeMyCommandItem()
        NewItemIndex += 1  ' ++ -- Item # 1 -- ++
        ItemSyntaxPosition += 1
        '
        '
        NewItem.Index = NewItemIndex
        NewItem.DisplayName = "Identity (P2P ID)"
        NewItem.SharedValuesGroupIndex = 45
        NewItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        NewItem.IsRequired = True
        NewItem.AutoQuote = True
        '
        ' Define the items of the associated ComboBox
        ' 
        IncrementComboIndex(True, True)
        SetComboBoxData(NewItem.ComboBoxItems, "All identities", "all", IncrementComboIndex())
        '
        NewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        NewItem.SyntaxPosition = ItemSyntaxPosition
        With InitializeNetshP2PIDManagerShowIdentitiesData
            ReDim Preserve .Item(NewItemIndex)
            .Item(NewItemIndex) = NewItem
        End With
        '
        '
        ' 
        ' ++---------------------++
        ' || Help item - Section ||
        ' ++---------------------++
        '
        Dim NewHelpItem As New MyCommandItem
        NewItemIndex += 1  ' ++-------- Item # 2 (Help) --------++
        ItemSyntaxPosition += 1
        '
        NewHelpItem.Index = NewItemIndex
        NewHelpItem.DisplayName = "Help"
        NewHelpItem.Switch = "?"
        NewHelpItem.ExecuteOnDBLClick = True
        NewHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        NewHelpItem.IsHelpItem = True
        NewHelpItem.SyntaxPosition = ItemSyntaxPosition
        With InitializeNetshP2PIDManagerShowIdentitiesData
            ReDim Preserve .Item(NewItemIndex)
            .Item(NewItemIndex) = NewHelpItem
        End With
        '
        ' ++-----------------------------------++
        ' || <Element Count>                   ||
        ' || Add a count of 1 to the NEXT      ||
        ' || (available) element of the array, ||
        ' || NOT its current index.            ||
        ' ++-----------------------------------++
        '
        With InitializeNetshP2PIDManagerShowIdentitiesData
            ' Two entries, last index 1, Count 2.
            .Count = NewItemIndex + 1
        End With
    End Function
End Module
Module P2P_IDManager_Show
    ''' <summary>
    ''' Builds the show branch with groups, help, identities and statistics entries. Groups and
    ''' identities get leaf builders, while help and statistics run on double-click and have no
    ''' sub-commands.
    ''' </summary>
    Function InitializeNetshP2PIDManagerShowData() As MyCommandItemCollection
        Dim NewItemIndex As Integer = -1
        globalNextSyntaxPosition_ += 1
        Dim ItemSyntaxPosition As Integer = globalNextSyntaxPosition_
        ' 
        ' ++----------------------------------------------++
        ' || <ReDim>                                      ||
        ' || Please note that the "ReDim" command          ||
        ' || preserves whatever the old contents of the   ||
        ' || array were. If you don't require (or do not  ||
        ' || want) this behavior just set the array to    ||
        ' || "Nothing" before "ReDim"ing it. (Ref.: VB    ||
        ' || Help Index -- Keyword: "Nothing").           ||
        ' ++----------------------------------------------++
        '
        InitializeNetshP2PIDManagerShowData.ExtractDataOfSelectedItemOnly = True
        InitializeNetshP2PIDManagerShowData.CurrentlySelectedItemIndex = -1  ' No item has been selected yet
        '
        '
        '
        NewItemIndex += 1   ' ++ -- Item # 1 -- ++
        ' Same reset as in the delete branch. The groups and identities leaf builders both bump
        ' from this base, so their identity fields get the same SyntaxPosition, base + 2.
        globalNextSyntaxPosition_ = ItemSyntaxPosition
        ReDim Preserve InitializeNetshP2PIDManagerShowData.Item(NewItemIndex)
        InitializeNetshP2PIDManagerShowData.Item(NewItemIndex).DisplayName = "Groups"
        InitializeNetshP2PIDManagerShowData.Item(NewItemIndex).SyntaxPosition = ItemSyntaxPosition
        InitializeNetshP2PIDManagerShowData.Item(NewItemIndex).Switch = "groups"
        InitializeNetshP2PIDManagerShowData.Item(NewItemIndex).Index = NewItemIndex
        InitializeNetshP2PIDManagerShowData.Item(NewItemIndex).SubCommandsCollection = InitializeNetshP2PIDManagerShowGroupsData()
        '
        '
        ' 
        ' ++------------------------++
        ' || <SubMenu> Menu Items   ||
        ' || "Please see Sub Module"||
        ' || >>                     ||
        ' ++------------------------++
        '
        '
        NewItemIndex += 1   ' ++ -- Item # 2 -- ++
        globalNextSyntaxPosition_ = ItemSyntaxPosition
        ReDim Preserve InitializeNetshP2PIDManagerShowData.Item(NewItemIndex)
        InitializeNetshP2PIDManagerShowData.Item(NewItemIndex).DisplayName = "Help"
        InitializeNetshP2PIDManagerShowData.Item(NewItemIndex).SyntaxPosition = ItemSyntaxPosition
        InitializeNetshP2PIDManagerShowData.Item(NewItemIndex).Switch = "?"
        InitializeNetshP2PIDManagerShowData.Item(NewItemIndex).Index = NewItemIndex
        InitializeNetshP2PIDManagerShowData.Item(NewItemIndex).ExecuteOnDBLClick = True
        '
        '
        ' 
        ' ++------------------------++
        ' || <Simple> Menu Items    ||
        ' || "Please see Sub Module"||
        ' || >>                     ||
        ' ++------------------------++
        '
        '
        NewItemIndex += 1   ' ++ -- Item # 3 -- ++
        globalNextSyntaxPosition_ = ItemSyntaxPosition
        ReDim Preserve InitializeNetshP2PIDManagerShowData.Item(NewItemIndex)
        InitializeNetshP2PIDManagerShowData.Item(NewItemIndex).DisplayName = "Identities"
        InitializeNetshP2PIDManagerShowData.Item(NewItemIndex).SyntaxPosition = ItemSyntaxPosition
        InitializeNetshP2PIDManagerShowData.Item(NewItemIndex).Switch = "identities"
        InitializeNetshP2PIDManagerShowData.Item(NewItemIndex).Index = NewItemIndex
        InitializeNetshP2PIDManagerShowData.Item(NewItemIndex).SubCommandsCollection = InitializeNetshP2PIDManagerShowIdentitiesData()
        NewItemIndex += 1   ' ++ -- Item # 4 -- ++
        ' The counter ends at this builder's base, because this last entry resets it and calls no
        ' child builder afterwards.
        globalNextSyntaxPosition_ = ItemSyntaxPosition
        ReDim Preserve InitializeNetshP2PIDManagerShowData.Item(NewItemIndex)
        InitializeNetshP2PIDManagerShowData.Item(NewItemIndex).DisplayName = "Statistics"
        InitializeNetshP2PIDManagerShowData.Item(NewItemIndex).SyntaxPosition = ItemSyntaxPosition
        InitializeNetshP2PIDManagerShowData.Item(NewItemIndex).Switch = "statistics"
        InitializeNetshP2PIDManagerShowData.Item(NewItemIndex).Index = NewItemIndex
        InitializeNetshP2PIDManagerShowData.Item(NewItemIndex).ExecuteOnDBLClick = True
        '
        '
        With InitializeNetshP2PIDManagerShowData
            ' Four entries, last index 3, Count 4.
            .Count = NewItemIndex + 1
        End With
    End Function
End Module
Module P2P_IDManager
    ''' <summary>
    ''' Builds the root of the idmanager tree: delete, dump, help and show. Calling it runs the
    ''' delete and show builders and, through them, every leaf builder in this file.
    ''' </summary>
    Function InitializeNetshP2PIDManagerData() As MyCommandItemCollection
        Dim NewItemIndex As Integer = -1
        globalNextSyntaxPosition_ += 1
        Dim ItemSyntaxPosition As Integer = globalNextSyntaxPosition_
        ' 
        ' ++----------------------------------------------++
        ' || <ReDim>                                      ||
        ' || Please note that the "ReDim" command          ||
        ' || preserves whatever the old contents of the   ||
        ' || array were. If you don't require (or do not  ||
        ' || want) this behavior just set the array to    ||
        ' || "Nothing" before "ReDim"ing it. (Ref.: VB    ||
        ' || Help Index -- Keyword: "Nothing").           ||
        ' ++----------------------------------------------++
        '
        InitializeNetshP2PIDManagerData.ExtractDataOfSelectedItemOnly = True
        InitializeNetshP2PIDManagerData.CurrentlySelectedItemIndex = -1  ' No item has been selected yet
        '
        '
        '
        NewItemIndex += 1   ' ++ -- Item # 1 -- ++
        globalNextSyntaxPosition_ = ItemSyntaxPosition
        ReDim Preserve InitializeNetshP2PIDManagerData.Item(NewItemIndex)
        InitializeNetshP2PIDManagerData.Item(NewItemIndex).DisplayName = "Delete"
        ' Only the entries of this root builder carry a FullName in this file; the other entries
        ' have just a DisplayName.
        InitializeNetshP2PIDManagerData.Item(NewItemIndex).FullName = "Delete Identities and Groups"
        InitializeNetshP2PIDManagerData.Item(NewItemIndex).SyntaxPosition = ItemSyntaxPosition
        InitializeNetshP2PIDManagerData.Item(NewItemIndex).Switch = "delete"
        InitializeNetshP2PIDManagerData.Item(NewItemIndex).Index = NewItemIndex
        ' Delete is built first, so its leaves take their numbers before the show leaves do.
        ' Because each entry resets the counter to the root base, both subtrees still start from
        ' the same value.
        InitializeNetshP2PIDManagerData.Item(NewItemIndex).SubCommandsCollection = InitializeNetshP2PIDManagerDeleteData()
        NewItemIndex += 1   ' ++ -- Item # 2 -- ++
        globalNextSyntaxPosition_ = ItemSyntaxPosition
        ReDim Preserve InitializeNetshP2PIDManagerData.Item(NewItemIndex)
        InitializeNetshP2PIDManagerData.Item(NewItemIndex).DisplayName = "Dump"
        InitializeNetshP2PIDManagerData.Item(NewItemIndex).FullName = "Display configuration script"
        InitializeNetshP2PIDManagerData.Item(NewItemIndex).SyntaxPosition = ItemSyntaxPosition
        InitializeNetshP2PIDManagerData.Item(NewItemIndex).Switch = "dump"
        InitializeNetshP2PIDManagerData.Item(NewItemIndex).Index = NewItemIndex
        InitializeNetshP2PIDManagerData.Item(NewItemIndex).ExecuteOnDBLClick = True
        '
        '
        ' 
        ' ++------------------------++
        ' || <Simple> Menu Items    ||
        ' || "Please see Sub Module"||
        ' || >>                     ||
        ' ++------------------------++
        '
        '
        NewItemIndex += 1   ' ++ -- Item # 3 -- ++
        globalNextSyntaxPosition_ = ItemSyntaxPosition
        ReDim Preserve InitializeNetshP2PIDManagerData.Item(NewItemIndex)
        InitializeNetshP2PIDManagerData.Item(NewItemIndex).DisplayName = "Help"
        InitializeNetshP2PIDManagerData.Item(NewItemIndex).SyntaxPosition = ItemSyntaxPosition
        InitializeNetshP2PIDManagerData.Item(NewItemIndex).Switch = "?"
        InitializeNetshP2PIDManagerData.Item(NewItemIndex).Index = NewItemIndex
        InitializeNetshP2PIDManagerData.Item(NewItemIndex).ExecuteOnDBLClick = True
        NewItemIndex += 1   ' ++ -- Item # 4 -- ++
        globalNextSyntaxPosition_ = ItemSyntaxPosition
        ReDim Preserve InitializeNetshP2PIDManagerData.Item(NewItemIndex)
        InitializeNetshP2PIDManagerData.Item(NewItemIndex).DisplayName = "Show"
        InitializeNetshP2PIDManagerData.Item(NewItemIndex).FullName = "Display Identity-Related Information"
        InitializeNetshP2PIDManagerData.Item(NewItemIndex).SyntaxPosition = ItemSyntaxPosition
        InitializeNetshP2PIDManagerData.Item(NewItemIndex).Switch = "show"
        InitializeNetshP2PIDManagerData.Item(NewItemIndex).Index = NewItemIndex
        ' Show is the last entry, so the counter ends where the show builder leaves it. With root
        ' base r, that is r + 1, the show builder's own base.
        InitializeNetshP2PIDManagerData.Item(NewItemIndex).SubCommandsCollection = InitializeNetshP2PIDManagerShowData()
        '
        With InitializeNetshP2PIDManagerData
            ' Four entries, last index 3, Count 4.
            .Count = NewItemIndex + 1
        End With
    End Function
End Module
