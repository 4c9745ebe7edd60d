''' <summary>
''' Builds the item collection for the w32tm /query branch: the shared computer-switch item first,
''' then four required report check boxes (configuration, peers, source, status) and a Verbose check
''' box. The four report items set ExclusiveToAll, while the shared item and Verbose set
''' ExemptFromExclusiveToAll, so those two are the only items exempted from that flag. Index runs 0
''' to 5 and SyntaxPosition 3 to 8 in block order, and Count is set last.
''' </summary>
Module W32Time_Query
    '======================================================================================
    ' Name: W32Time_Query
    ' Purpose: Query for internal data and current functional state of the time service.
    '======================================================================================
    Function InitializeW32TimeQueryData() As MyCommandItemCollection
        Dim oW32TimeQuery As New MyCommandItemCollection
        With oW32TimeQuery
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim oCmdItem As New MyCommandItem
            Dim itemIx As Integer = -1
            Dim synPos As Integer = 2 'syntax position

            'command switch 'w32tm /query'
            itemIx += 1
            synPos += 1
            ReDim Preserve .Item(itemIx)
            .Item(itemIx) = InitializeW32TimeComputerSharedSwitchData()
            ' After the shared item is stored, its numbering is overwritten to slot 0 and position
            ' 3, and ExemptFromExclusiveToAll is set here on top of whatever
            ' InitializeW32TimeComputerSharedSwitchData supplied.
            .Item(itemIx).Index = itemIx : .Item(itemIx).SyntaxPosition = synPos : .Item(itemIx).ExemptFromExclusiveToAll = True

            'Configuration /configuration 
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            ' Colons pack several statements onto one line; each report block sets the same fields
            ' as the blocks in the other W32Time modules, and all four reports set both IsRequired
            ' and ExclusiveToAll.
            oCmdItem.Index = itemIx : oCmdItem.DisplayName = "Configuration" : oCmdItem.Switch = "/configuration" : oCmdItem.IsRequired = True
            oCmdItem.InputControlType = InputControlTypeEnum.CheckBox : oCmdItem.ExclusiveToAll = True
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx) : .Item(itemIx) = oCmdItem

            'Peers /peers
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx : oCmdItem.DisplayName = "Peers" : oCmdItem.Switch = "/peers" : oCmdItem.IsRequired = True
            oCmdItem.InputControlType = InputControlTypeEnum.CheckBox : oCmdItem.ExclusiveToAll = True
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx) : .Item(itemIx) = oCmdItem

            'Time source /source
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx : oCmdItem.DisplayName = "Time source" : oCmdItem.Switch = "/source" : oCmdItem.IsRequired = True
            oCmdItem.InputControlType = InputControlTypeEnum.CheckBox : oCmdItem.ExclusiveToAll = True
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx) : .Item(itemIx) = oCmdItem

            'Status /status
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx : oCmdItem.DisplayName = "Windows time service status" : oCmdItem.Switch = "/status" : oCmdItem.IsRequired = True
            oCmdItem.InputControlType = InputControlTypeEnum.CheckBox : oCmdItem.ExclusiveToAll = True
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx) : .Item(itemIx) = oCmdItem

            'Verbose /verbose Displays extra information in status or peers.
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx : oCmdItem.DisplayName = "Verbose" : oCmdItem.Switch = "/verbose"
            ' Verbose is neither required nor ExclusiveToAll; instead it carries the same
            ' exemption flag given to the shared item at slot 0.
            oCmdItem.InputControlType = InputControlTypeEnum.CheckBox : oCmdItem.ExemptFromExclusiveToAll = True
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx) : .Item(itemIx) = oCmdItem

            ' Six blocks end with itemIx at 5, so Count is 6.
            .Count = itemIx + 1
        End With
        Return oW32TimeQuery
    End Function
End Module
