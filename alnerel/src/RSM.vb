''' <summary>
''' Builds the top-level sub-command list for RSM, returning fifteen branch items from Allocate to
''' View that all sit at syntax position 2 as alternatives to one another. Each item is appended by
''' growing the Item array one slot with ReDim Preserve, filled in a With block, and given a nested
''' collection from its own Initialize...Data function. The whole tree under RSM is therefore built
''' during this one call, and Count is set last from the final index.
''' </summary>
Module RSM
    ''' <summary>
    ''' The function name doubles as the return variable, so every field set on InitializeRSMData
    ''' here is part of the value handed back.
    ''' </summary>
    Public Function InitializeRSMData() As MyCommandItemCollection
        ' Branch collections such as this one set this True, while leaf collections like the RSS
        ' Admin Set and File Recall lists set it False along with IsEndOfBranch.
        InitializeRSMData.ExtractDataOfSelectedItemOnly = True
        ' Items are numbered from 0, so -1 matches no item's Index and nothing starts out
        ' selected.
        InitializeRSMData.CurrentlySelectedItemIndex = -1
        ' Shared by every item below: all sub-commands occupy the same slot in the command, unlike
        ' leaf items whose positions rise by one per item.
        Dim BranchSyntaxPos As Integer = 2
        '~~
        Dim i As Integer = -1
        '~~~~~~~~~~~~~~~~~~~~
        '  Start of Sub Cmds
        '~~~~~~~~~~~~~~~~~~~~
        i += 1
        ' ReDim Preserve grows the array to upper bound i while keeping earlier items; after the
        ' last block i is 14, so Count becomes 15.
        ReDim Preserve InitializeRSMData.Item(i)
        With InitializeRSMData.Item(i)
            .DisplayName = "Allocate"
            .Description = "Allocate a piece of available media"
            .SyntaxPosition = BranchSyntaxPos
            .Switch = "allocate"
            ' Index must equal the array slot; taking it from i keeps that true if blocks are
            ' reordered, added or removed, as long as each block increments i first.
            .Index = i
            ' The nested collection is built here, eagerly, so calling this function also runs
            ' each InitializeRSM...Data function named in the blocks below.
            .SubCommandsCollection = InitializeRSMAllocateData()
        End With
        '~~
        i += 1
        ReDim Preserve InitializeRSMData.Item(i)
        With InitializeRSMData.Item(i)
            .DisplayName = "Create pool"
            .Description = "Creates a media pool"
            .SyntaxPosition = BranchSyntaxPos
            ' Switch holds the lowercase token while DisplayName holds the readable name; the two
            ' need not match, as with createpool and Create pool.
            .Switch = "createpool"
            .Index = i
            .SubCommandsCollection = InitializeRSMCreatePoolData()
        End With
        '~~
        i += 1
        ReDim Preserve InitializeRSMData.Item(i)
        With InitializeRSMData.Item(i)
            .DisplayName = "De-allocate"
            ' The description is split with a line continuation; the two parts join into one
            ' sentence.
            .Description = "Deallocate the partition associated with the specified logical media " & _
                "or partition"
            .SyntaxPosition = BranchSyntaxPos
            .Switch = "deallocate"
            .Index = i
            .SubCommandsCollection = InitializeRSMDeAllocateData()
        End With
        '~~
        i += 1
        ReDim Preserve InitializeRSMData.Item(i)
        With InitializeRSMData.Item(i)
            .DisplayName = "Delete pool"
            .SyntaxPosition = BranchSyntaxPos
            .Switch = "deletepool"
            .Index = i
            .SubCommandsCollection = InitializeRSMDeletePoolData()
        End With
        '~~
        i += 1
        ReDim Preserve InitializeRSMData.Item(i)
        With InitializeRSMData.Item(i)
            .DisplayName = "Dismount"
            .Description = "Release a specified piece of media from a drive"
            .SyntaxPosition = BranchSyntaxPos
            .Switch = "dismount"
            .Index = i
            .SubCommandsCollection = InitializeRSMDismountData()
        End With
        '~~
        i += 1
        ReDim Preserve InitializeRSMData.Item(i)
        With InitializeRSMData.Item(i)
            .DisplayName = "Eject"
            .Description = "Eject a specified piece of media from the port of the current library"
            .SyntaxPosition = BranchSyntaxPos
            .Switch = "eject"
            .Index = i
            .SubCommandsCollection = InitializeRSMEjectData()
        End With
        '~~
        i += 1
        ReDim Preserve InitializeRSMData.Item(i)
        With InitializeRSMData.Item(i)
            .DisplayName = "Eject ATAPI"
            .Description = "Eject media from an AT Attachment Packet Interface (ATAPI) changer"
            .SyntaxPosition = BranchSyntaxPos
            .Switch = "ejectatapi"
            .Index = i
            .SubCommandsCollection = InitializeRSMEjectATAPIData()
        End With
        '~~
        i += 1
        ReDim Preserve InitializeRSMData.Item(i)
        With InitializeRSMData.Item(i)
            .DisplayName = "Erase"
            .Description = "Erase the tape associated with the specified physical media"
            .SyntaxPosition = BranchSyntaxPos
            .Switch = "erase"
            .Index = i
            .SubCommandsCollection = InitializeRSMEraseData()
        End With
        '~~
        i += 1
        ReDim Preserve InitializeRSMData.Item(i)
        With InitializeRSMData.Item(i)
            .DisplayName = "Free media"
            .Description = "Move the specified media into the free pool and write a free media " & _
                "label on it"
            .SyntaxPosition = BranchSyntaxPos
            .Switch = "freemedia"
            .Index = i
            .SubCommandsCollection = InitializeRSMFreeMediaData()
        End With
        '~~
        i += 1
        ReDim Preserve InitializeRSMData.Item(i)
        With InitializeRSMData.Item(i)
            .DisplayName = "Inventory"
            .Description = "Queue an inventory to the specified online library"
            .SyntaxPosition = BranchSyntaxPos
            .Switch = "inventory"
            .Index = i
            .SubCommandsCollection = InitializeRSMInventoryData()
        End With
        '~~
        i += 1
        ReDim Preserve InitializeRSMData.Item(i)
        With InitializeRSMData.Item(i)
            .DisplayName = "Mount"
            .Description = "Mount a specified piece of media"
            .SyntaxPosition = BranchSyntaxPos
            .Switch = "mount"
            .Index = i
            .SubCommandsCollection = InitializeRSMMountData()
        End With
        '~~
        i += 1
        ReDim Preserve InitializeRSMData.Item(i)
        With InitializeRSMData.Item(i)
            .DisplayName = "Refresh"
            .Description = "Refresh the library, physical media or all devices of a particular media type"
            .SyntaxPosition = BranchSyntaxPos
            .Switch = "refresh"
            .Index = i
            .SubCommandsCollection = InitializeRSMRefreshData()
        End With
        '~~
        i += 1
        ReDim Preserve InitializeRSMData.Item(i)
        With InitializeRSMData.Item(i)
            .DisplayName = "Rename"
            .Description = "Change the name and description of a specific RSM object"
            .SyntaxPosition = BranchSyntaxPos
            .Switch = "rename"
            .Index = i
            .SubCommandsCollection = InitializeRSMRenameData()
        End With
        '~~
        i += 1
        ReDim Preserve InitializeRSMData.Item(i)
        With InitializeRSMData.Item(i)
            .DisplayName = "UI"
            .Description = "Redirect UI to specific destination machines"
            .SyntaxPosition = BranchSyntaxPos
            .Switch = "ui"
            .Index = i
            .SubCommandsCollection = InitializeRSMUIData()
        End With
        '~~
        i += 1
        ReDim Preserve InitializeRSMData.Item(i)
        With InitializeRSMData.Item(i)
            .DisplayName = "View"
            .Description = "View all instances of a specific object type"
            .SyntaxPosition = BranchSyntaxPos
            .Switch = "view"
            .Index = i
            .SubCommandsCollection = InitializeRSMViewData()
        End With
        '~~~~~~~~~~~~~~~~~~~~
        '  End of Sub Cmds
        '~~~~~~~~~~~~~~~~~~~~
        InitializeRSMData.Count = i + 1

    End Function

End Module
