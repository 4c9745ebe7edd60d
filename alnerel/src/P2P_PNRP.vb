''' <summary>
''' Builds part of the netsh p2p pnrp cloud command tree as MyCommandItemCollection values,
''' following the same builder pattern as the identity-manager menus. The cloud set builder is a
''' branch that lists help, seed and pnrp mode entries and calls the seed and pnrp-mode leaf
''' builders to fill their sub-command collections; the flush leaf is not called by any builder
''' here. Leaf builders mark themselves as the end of a branch, number their fields upward from the
''' shared globalNextSyntaxPosition_ counter, and always end with a help entry. Every leaf here has
''' a required, auto-quoted cloud name text field with switch cloud= and shared values group 47.
''' </summary>
Module P2P_PNRP_Cloud_Flush
    ''' <summary>
    ''' Builds the flush leaf: one cloud name field at base + 1 and help at base + 2.
    ''' </summary>
    Function InitializeNetshP2PPNRPCloudFlushData() As MyCommandItemCollection
        '
        '
        InitializeNetshP2PPNRPCloudFlushData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshP2PPNRPCloudFlushData.IsEndOfBranch = True
        InitializeNetshP2PPNRPCloudFlushData.CurrentlySelectedItemIndex = -1  ' No item has been selected yet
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
        NewItem.DisplayName = "Cloud Name"
        ' The switch text ends in = and ConcatenateTextValueToPrevText is set. This pairing is
        ' used on each cloud=, mode= and seed= field in this file.
        NewItem.Switch = "cloud="
        ' 47 is shared by the cloud name field of all three leaf builders in this file.
        NewItem.SharedValuesGroupIndex = 47
        ' A plain TextBox, so no combo entries are defined for it and IncrementComboIndex is not
        ' called.
        NewItem.InputControlType = InputControlTypeEnum.TextBox
        NewItem.IsRequired = True
        NewItem.AutoQuote = True
        NewItem.ConcatenateTextValueToPrevText = True
        NewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        NewItem.SyntaxPosition = ItemSyntaxPosition
        With InitializeNetshP2PPNRPCloudFlushData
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
        ' Help is created with New and appended after the cloud name field, giving it index 1.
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
        With InitializeNetshP2PPNRPCloudFlushData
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
        With InitializeNetshP2PPNRPCloudFlushData
            ' Two entries, last index 1, Count 2.
            .Count = NewItemIndex + 1
        End With
    End Function
End Module
Module P2P_PNRP_Cloud_Set_PNRPMode
    ''' <summary>
    ''' Builds the pnrp mode leaf: an optional mode field with three combo choices, the required
    ''' cloud name field, then help.
    ''' </summary>
    Function InitializeNetshP2PPNRPCloudSetPNRPModeData() As MyCommandItemCollection
        '
        '
        InitializeNetshP2PPNRPCloudSetPNRPModeData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshP2PPNRPCloudSetPNRPModeData.IsEndOfBranch = True
        InitializeNetshP2PPNRPCloudSetPNRPModeData.CurrentlySelectedItemIndex = -1  ' No item has been selected yet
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
        NewItem.DisplayName = "Mode"
        NewItem.Switch = "mode="
        ' Mode is not marked IsRequired or AutoQuote, unlike the cloud name field that follows it.
        NewItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        '
        ' Define the items of the associated ComboBox
        ' 
        IncrementComboIndex(True, True)
        SetComboBoxData(NewItem.ComboBoxItems, "Automatic", "auto", IncrementComboIndex())
        SetComboBoxData(NewItem.ComboBoxItems, "Resolve-only", "ro", IncrementComboIndex())
        SetComboBoxData(NewItem.ComboBoxItems, "Default", "default", IncrementComboIndex())
        '
        NewItem.ConcatenateTextValueToPrevText = True
        NewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        NewItem.SyntaxPosition = ItemSyntaxPosition
        With InitializeNetshP2PPNRPCloudSetPNRPModeData
            ReDim Preserve .Item(NewItemIndex)
            .Item(NewItemIndex) = NewItem
        End With
        '
        '
        '
        NewItem = InitializeMyCommandItem()
        ' The cloud name field comes second here, so its SyntaxPosition is base + 2 rather than
        ' base + 1 as in the flush leaf.
        NewItemIndex += 1   ' ++ -- Item # 2 -- ++
        ItemSyntaxPosition += 1
        '
        '
        NewItem.Index = NewItemIndex
        NewItem.DisplayName = "Cloud Name"
        NewItem.Switch = "cloud="
        NewItem.SharedValuesGroupIndex = 47
        NewItem.InputControlType = InputControlTypeEnum.TextBox
        NewItem.IsRequired = True
        NewItem.AutoQuote = True
        NewItem.ConcatenateTextValueToPrevText = True
        NewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        NewItem.SyntaxPosition = ItemSyntaxPosition
        With InitializeNetshP2PPNRPCloudSetPNRPModeData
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
        With InitializeNetshP2PPNRPCloudSetPNRPModeData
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
        With InitializeNetshP2PPNRPCloudSetPNRPModeData
            ' Three entries, last index 2, Count 3.
            .Count = NewItemIndex + 1
        End With
    End Function
End Module
Module P2P_PNRP_Cloud_Set_Seed
    ''' <summary>
    ''' Builds the seed leaf: a required host or address field whose combo offers Default, then the
    ''' cloud name field, then help.
    ''' </summary>
    Function InitializeNetshP2PPNRPCloudSetSeedData() As MyCommandItemCollection
        '
        '
        InitializeNetshP2PPNRPCloudSetSeedData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshP2PPNRPCloudSetSeedData.IsEndOfBranch = True
        InitializeNetshP2PPNRPCloudSetSeedData.CurrentlySelectedItemIndex = -1  ' No item has been selected yet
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
        NewItem.DisplayName = "Host Name/IP Address"
        NewItem.Switch = "seed="
        NewItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Required like the cloud name field, but not AutoQuote.
        NewItem.IsRequired = True
        '
        ' Define the items of the associated ComboBox
        ' 
        IncrementComboIndex(True, True)
        SetComboBoxData(NewItem.ComboBoxItems, "Default", "default", IncrementComboIndex())
        '
        NewItem.ConcatenateTextValueToPrevText = True
        NewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        NewItem.SyntaxPosition = ItemSyntaxPosition
        With InitializeNetshP2PPNRPCloudSetSeedData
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
        NewItem.DisplayName = "Cloud Name"
        NewItem.Switch = "cloud="
        NewItem.SharedValuesGroupIndex = 47
        NewItem.InputControlType = InputControlTypeEnum.TextBox
        NewItem.IsRequired = True
        NewItem.AutoQuote = True
        NewItem.ConcatenateTextValueToPrevText = True
        NewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        NewItem.SyntaxPosition = ItemSyntaxPosition
        With InitializeNetshP2PPNRPCloudSetSeedData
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
        With InitializeNetshP2PPNRPCloudSetSeedData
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
        With InitializeNetshP2PPNRPCloudSetSeedData
            ' Three entries, last index 2, Count 3.
            .Count = NewItemIndex + 1
        End With
    End Function
End Module
Module P2P_PNRP_Cloud_Set
    ''' <summary>
    ''' Builds the cloud set branch with help, seed and pnrp mode entries. Help comes first here and
    ''' runs on double-click, while seed and pnrp mode get their collections from the leaf builders.
    ''' </summary>
    Function InitializeNetshP2PPNRPCloudSetData() As MyCommandItemCollection
        Dim NewItemIndex As Integer = -1
        globalNextSyntaxPosition_ += 1
        ' All three entries share this base. Example: a counter at 20 becomes 21, and help, seed
        ' and pnrp mode all get 21. The seed leaf bumps the counter to 22 and numbers its entries
        ' 23, 24 and 25. The reset before pnrp mode puts it back to 21, so that leaf also numbers
        ' 23, 24 and 25.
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
        InitializeNetshP2PPNRPCloudSetData.ExtractDataOfSelectedItemOnly = True
        InitializeNetshP2PPNRPCloudSetData.CurrentlySelectedItemIndex = -1  ' No item has been selected yet
        '
        '
        '
        NewItemIndex += 1   ' ++ -- Item # 1 -- ++
        ' The reset runs before every entry. Here, before the first entry, it changes nothing
        ' because the counter already equals the base.
        globalNextSyntaxPosition_ = ItemSyntaxPosition
        ReDim Preserve InitializeNetshP2PPNRPCloudSetData.Item(NewItemIndex)
        InitializeNetshP2PPNRPCloudSetData.Item(NewItemIndex).DisplayName = "Help"
        InitializeNetshP2PPNRPCloudSetData.Item(NewItemIndex).SyntaxPosition = ItemSyntaxPosition
        InitializeNetshP2PPNRPCloudSetData.Item(NewItemIndex).Switch = "?"
        InitializeNetshP2PPNRPCloudSetData.Item(NewItemIndex).Index = NewItemIndex
        InitializeNetshP2PPNRPCloudSetData.Item(NewItemIndex).ExecuteOnDBLClick = True
        NewItemIndex += 1   ' ++ -- Item # 2 -- ++
        globalNextSyntaxPosition_ = ItemSyntaxPosition
        ReDim Preserve InitializeNetshP2PPNRPCloudSetData.Item(NewItemIndex)
        InitializeNetshP2PPNRPCloudSetData.Item(NewItemIndex).DisplayName = "Seed"
        ' This is the only entry in this file that sets FullName.
        InitializeNetshP2PPNRPCloudSetData.Item(NewItemIndex).FullName = "SeedServer Configuration"
        InitializeNetshP2PPNRPCloudSetData.Item(NewItemIndex).SyntaxPosition = ItemSyntaxPosition
        InitializeNetshP2PPNRPCloudSetData.Item(NewItemIndex).Switch = "seed"
        InitializeNetshP2PPNRPCloudSetData.Item(NewItemIndex).Index = NewItemIndex
        ' Called before the pnrp mode entry is added, so the seed leaf takes its numbers first.
        InitializeNetshP2PPNRPCloudSetData.Item(NewItemIndex).SubCommandsCollection = InitializeNetshP2PPNRPCloudSetSeedData()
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
        NewItemIndex += 1   ' ++ -- Item # 3 -- ++
        globalNextSyntaxPosition_ = ItemSyntaxPosition
        ReDim Preserve InitializeNetshP2PPNRPCloudSetData.Item(NewItemIndex)
        InitializeNetshP2PPNRPCloudSetData.Item(NewItemIndex).DisplayName = "PNRP Mode"
        InitializeNetshP2PPNRPCloudSetData.Item(NewItemIndex).SyntaxPosition = ItemSyntaxPosition
        InitializeNetshP2PPNRPCloudSetData.Item(NewItemIndex).Switch = "pnrpmode"
        InitializeNetshP2PPNRPCloudSetData.Item(NewItemIndex).Index = NewItemIndex
        InitializeNetshP2PPNRPCloudSetData.Item(NewItemIndex).SubCommandsCollection = InitializeNetshP2PPNRPCloudSetPNRPModeData()
        '
        With InitializeNetshP2PPNRPCloudSetData
            ' Three entries, Count 3. The counter is left at base + 1, the value set by the pnrp
            ' mode leaf that was called last.
            .Count = NewItemIndex + 1
        End With
    End Function
End Module
