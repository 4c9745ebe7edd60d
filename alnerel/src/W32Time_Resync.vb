''' <summary>
''' Builds the item collection for the w32tm /resync branch: the shared computer-switch item first,
''' then three check boxes for /nowait, /rediscover and /soft. Index runs 0 to 3 and SyntaxPosition
''' 3 to 6 in block order. The numbering comes from the same counter, ReDim Preserve and store steps
''' used by the other W32Time modules, with Count set once after the last block.
''' </summary>
Module W32Time_Resync
    '=============================================================================================================
    ' Name: W32Time_Resync
    ' Purpose: Force an immediate resynchronization on the reference time source.
    ' Syntax: w32tm /resync [{/partialsync | /rediscover | /soft | /nowait}] [/computer:<computerName>]
    '=============================================================================================================
    Function InitializeW32TimeResyncData() As MyCommandItemCollection
        Dim oW32TimeResync As New MyCommandItemCollection
        With oW32TimeResync
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 is below the first Index, 0, so no item is selected at the start.
            .CurrentlySelectedItemIndex = -1
            Dim oCmdItem As New MyCommandItem
            Dim itemIx As Integer = -1
            Dim synPos As Integer = 2 'syntax position

            'command switch 'w32tm /resync'
            itemIx += 1
            synPos += 1
            ReDim Preserve .Item(itemIx)
            .Item(itemIx) = InitializeW32TimeComputerSharedSwitchData()
            ' The shared item's own numbering is replaced with slot 0 and position 3, and the item
            ' is flagged ExemptFromExclusiveToAll, as in the /query collection.
            .Item(itemIx).Index = itemIx : .Item(itemIx).SyntaxPosition = synPos : .Item(itemIx).ExemptFromExclusiveToAll = True

            'No waiting for resync
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx
            oCmdItem.DisplayName = "No waiting for resync"
            ' Each resync option is a plain check box with a colon-free switch, so none of them
            ' sets AutoQuote or ConcatenateTextValueToPrevText.
            oCmdItem.Switch = "/nowait" : oCmdItem.InputControlType = InputControlTypeEnum.CheckBox
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx)
            .Item(itemIx) = oCmdItem

            ' This block and the next one have no leading label comment; each builds a check box
            ' the same way as /nowait.
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx
            oCmdItem.DisplayName = "Re-discover"
            oCmdItem.Switch = "/rediscover" : oCmdItem.InputControlType = InputControlTypeEnum.CheckBox
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx)
            .Item(itemIx) = oCmdItem

            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx : oCmdItem.DisplayName = "Resync utilizing existing error statistics"
            oCmdItem.Switch = "/soft" : oCmdItem.InputControlType = InputControlTypeEnum.CheckBox
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx) : .Item(itemIx) = oCmdItem

            ' Four blocks leave itemIx at 3, so Count is 4.
            .Count = itemIx + 1
        End With
        Return oW32TimeResync
    End Function
End Module
