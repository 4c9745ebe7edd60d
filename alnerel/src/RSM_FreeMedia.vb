Option Strict Off
Option Explicit On

Friend Module RSM_FreeMedia
    
    ''' <summary>
    ''' Builds the option table for freeing media. Every row except help sets exactly one of
    ''' ExclusiveToAll or ExemptFromExclusiveToAll. A new row should set one of them to match its
    ''' neighbours.
    ''' </summary>
    Public Function InitializeRSMFreeMediaData() As MyCommandItemCollection

        ' Reused for every row except help. It is reassigned from InitializeMyCommandItem at the
        ' top of each block, so a field one row leaves unset takes the initializer's value, not
        ' the previous row's.
        Dim i_MyCommandItem As MyCommandItem
        Dim o_MyCommandItemCollection As New MyCommandItemCollection
        ' Both counters rise by one per row, so sytaxPosition is always itemIdx + 3. Inserting a
        ' row anywhere shifts the Index and SyntaxPosition of every row after it by one.
        Dim itemIdx, sytaxPosition As Integer

        ' These three collection settings are the same ones the inventory and mount tables use.
        With o_MyCommandItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 is below Index 0, the lowest Index any row receives, so the starting value
            ' matches no row.
            .CurrentlySelectedItemIndex = -1
        End With

        ' Starting at -1 lets every block, the first included, increment before assigning, so all
        ' blocks share the same code.
        itemIdx = -1
        ' The first row gets syntax position 3. The fourteen rows run through position 16 and
        ' Index 0 to 13.
        sytaxPosition = 2


        ' Each row starts from the shared initializer and overrides only what it needs. The
        ' physical media pair takes Index 0 and 1 and uses group 1 colour.
        i_MyCommandItem = Functions.InitializeMyCommandItem()
        With i_MyCommandItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Physical Media ID (Friendly Name)"
            ' Every identifier switch in this table ends in f on the friendly-name row and g on
            ' the GUID row, and each pair lists the f row first.
            .Switch = "/pf"
            .ExclusiveToAll = True
            .InputControlType = InputControlTypeEnum.TextBox
            ' ConcatenateTextValueToPrevText is set on every row that uses a text box. The
            ' check-box row keeps the initializer's value, and the help row keeps the type
            ' default.
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sytaxPosition
            ' ReDim Preserve grows the array to upper bound itemIdx and keeps the rows already
            ' stored. Without Preserve, each new row would clear the ones before it. For this
            ' first row itemIdx is 0, which gives a one-element array.
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            ' Each row is stored at the array position equal to its own Index, so Item(n).Index is
            ' n for every row in this table.
            o_MyCommandItemCollection.Item(itemIdx) = i_MyCommandItem
        End With

        ' This is the GUID form of the physical media row, at Index 1 and syntax position 4. It
        ' sets the same flags as the friendly-name row, only in a different statement order.
        i_MyCommandItem = Functions.InitializeMyCommandItem()
        With i_MyCommandItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Physical Media ID (GUID)"
            .ExclusiveToAll = True
            .Switch = "/pg"
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sytaxPosition
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = i_MyCommandItem
        End With


        ' The slot pair takes Index 2 and 3, at syntax positions 5 and 6.
        i_MyCommandItem = Functions.InitializeMyCommandItem()
        With i_MyCommandItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Slot ID (FriendlyName)"
            .ExclusiveToAll = True
            .Switch = "/sf"
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            ' Slot rows share the group 4 colour with the two library rows whose policies name the
            ' slot switches. Drive rows share group 2 with the library rows whose policies name
            ' the drive switches.
            .PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = sytaxPosition
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = i_MyCommandItem
        End With

        i_MyCommandItem = Functions.InitializeMyCommandItem()
        With i_MyCommandItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Slot ID (GUID)"
            .Switch = "/sg"
            .ExclusiveToAll = True
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = sytaxPosition
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = i_MyCommandItem
        End With


        ' The first library pair, at Index 4 and 5 and positions 7 and 8, sits directly after the
        ' slot rows that its policy names.
        i_MyCommandItem = Functions.InitializeMyCommandItem()
        With i_MyCommandItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            ' /lf and /lg each appear in three rows here: with slot, with drive and stand-alone.
            ' Each has a different label and colour, so Switch alone does not identify a row here,
            ' while Index does.
            .DisplayName = "Library ID (FriendlyName)"
            ' The library rows tied to a slot or a drive, plus the /b row, are the only rows here
            ' that use ExemptFromExclusiveToAll instead of ExclusiveToAll.
            .ExemptFromExclusiveToAll = True
            ' The policy has comma-separated entries, one per slot switch, each with the same
            ' suffix. The GUID row below repeats it exactly.
            .DependencyPolicies = "/sg^14~24,/sf^14~24"
            .Switch = "/lf"
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = sytaxPosition
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = i_MyCommandItem
        End With

        i_MyCommandItem = Functions.InitializeMyCommandItem()
        With i_MyCommandItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Library ID (GUID)"
            .DependencyPolicies = "/sg^14~24,/sf^14~24"
            .Switch = "/lg"
            .ExemptFromExclusiveToAll = True
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = sytaxPosition
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = i_MyCommandItem
        End With


        ' The drive pair, at Index 6 and 7 and positions 9 and 10, comes just before the library
        ' pair whose policy names /dg and /df.
        i_MyCommandItem = Functions.InitializeMyCommandItem()
        With i_MyCommandItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Drive ID (Friendly Name)"
            .ExclusiveToAll = True
            .Switch = "/df"
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = sytaxPosition
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = i_MyCommandItem
        End With

        i_MyCommandItem = Functions.InitializeMyCommandItem()
        With i_MyCommandItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Drive ID (GUID)"
            .Switch = "/dg"
            .ExclusiveToAll = True
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = sytaxPosition
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = i_MyCommandItem
        End With


        ' This is the second library pair, at Index 8 and 9 and positions 11 and 12. Apart from
        ' the policy text and the colour, it differs from the slot-bound pair only in the spacing
        ' of its friendly-name label.
        i_MyCommandItem = Functions.InitializeMyCommandItem()
        With i_MyCommandItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Library ID (Friendly Name)"
            .ExemptFromExclusiveToAll = True
            ' This follows the same pattern as the slot-bound library rows, but names the drive
            ' switches instead.
            .DependencyPolicies = "/dg^14~24,/df^14~24"
            .Switch = "/lf"
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = sytaxPosition
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = i_MyCommandItem
        End With

        i_MyCommandItem = Functions.InitializeMyCommandItem()
        With i_MyCommandItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Library ID (GUID)"
            .DependencyPolicies = "/dg^14~24,/df^14~24"
            .Switch = "/lg"
            .ExemptFromExclusiveToAll = True
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = sytaxPosition
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = i_MyCommandItem
        End With


        ' The stand-alone pair takes Index 10 and 11 at positions 13 and 14. It is the only pair
        ' in this table with group 5 colour.
        i_MyCommandItem = Functions.InitializeMyCommandItem()
        With i_MyCommandItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Stand-alone Library ID (Friendly Name)"
            ' Unlike the other library rows, the stand-alone pair is ExclusiveToAll and carries no
            ' dependency policy.
            .ExclusiveToAll = True
            .Switch = "/lf"
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_5_BackgroundColoR_
            .SyntaxPosition = sytaxPosition
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = i_MyCommandItem
        End With


        i_MyCommandItem = Functions.InitializeMyCommandItem()
        With i_MyCommandItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Stand-alone Library ID (GUID)"
            .Switch = "/lg"
            .ExclusiveToAll = True
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_5_BackgroundColoR_
            .SyntaxPosition = sytaxPosition
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = i_MyCommandItem
        End With


        ' The /b row sits at Index 12 and position 15. It is the only check-box row, and its group
        ' 2 colour matches the drive rows even though it is placed after the stand-alone pair.
        i_MyCommandItem = Functions.InitializeMyCommandItem()
        With i_MyCommandItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Display Only GUIDs"
            .Switch = "/b"
            .ExemptFromExclusiveToAll = True
            ' This row uses input type 2, unlike the type 1 text rows.
            ' ConcatenateTextValueToPrevText is left at the initializer's value.
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = sytaxPosition
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = i_MyCommandItem
        End With


        ' This row skips InitializeMyCommandItem, so any field not set here keeps its type
        ' default.
        Dim helpItem As MyCommandItem
        ' The help row comes last, at Index 13 and position 16. It is the only row that sets
        ' ExecuteOnDBLClick and IsHelpItem, and it takes the dedicated help colour instead of a
        ' group colour.
        With helpItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = sytaxPosition
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = helpItem
        End With


        ' Fourteen rows give a Count of 14.
        o_MyCommandItemCollection.Count = itemIdx + 1

        ' Assigning to the function name returns the collection. Count was written just above
        ' because the collection keeps it separately from the array's length.
        InitializeRSMFreeMediaData = o_MyCommandItemCollection

    End Function

End Module
