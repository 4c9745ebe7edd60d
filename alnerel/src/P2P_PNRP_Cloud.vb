''' <summary>
''' Builds the cloud level of the PNRP command menu: dump, flush, help, repair, set, show, start and
''' synchronize, in that order, each in its own array slot. Dump and Help have no child collection
''' and run on double-click. The other entries each hold a child collection from another builder,
''' and flush, repair and start all call the same cloud flush builder. The shared
''' globalNextSyntaxPosition_ is raised once on entry and reset to this builder's value before each
''' entry, so each child builder is called with the same counter value.
''' </summary>
Module P2P_PNRP_Cloud
    Public Function InitializeNetshP2PPNRPCloudData() As MyCommandItemCollection
        Dim myCommandItems As New MyCommandItemCollection With {.ExtractDataOfSelectedItemOnly = True}
        myCommandItems.CurrentlySelectedItemIndex = -1
        Dim LastItemIndex As Integer = -1
        ' Example: if the parent left the global at 1, it becomes 2 here, and every entry below
        ' gets syntax position 2.
        globalNextSyntaxPosition_ += 1 ' start syntax position with 1
        Dim myLocalNextSyntaxPosition As Integer = globalNextSyntaxPosition_
        LastItemIndex += 1
        ' Without this reset, a later entry's child would start counting from wherever the
        ' previous child's subtree left the global.
        globalNextSyntaxPosition_ = myLocalNextSyntaxPosition
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        With myCommandItems.Item(LastItemIndex)
            .DisplayName = "Dump"
            .FullName = "Display configuration script"
            .SyntaxPosition = myLocalNextSyntaxPosition
            .Switch = "dump"
            ' Index and the slot both come from LastItemIndex, so moving a whole block keeps them
            ' in step but changes the Index of the entries after it.
            .Index = LastItemIndex
            .ExecuteOnDBLClick = True
        End With

        LastItemIndex += 1
        globalNextSyntaxPosition_ = myLocalNextSyntaxPosition
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        With myCommandItems.Item(LastItemIndex)
            .DisplayName = "Flush"
            .FullName = "Flush Cache entries"
            .SyntaxPosition = myLocalNextSyntaxPosition
            .Switch = "flush"
            .Index = LastItemIndex
            ' Flush, Repair and Start all call this same builder, so a change to it reaches all
            ' three entries.
            .SubCommandsCollection = P2P_PNRP_Cloud_Flush.InitializeNetshP2PPNRPCloudFlushData()
        End With

        LastItemIndex += 1
        globalNextSyntaxPosition_ = myLocalNextSyntaxPosition
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        With myCommandItems.Item(LastItemIndex)
            .DisplayName = "Help"
            .SyntaxPosition = myLocalNextSyntaxPosition
            .Switch = "?"
            .Index = LastItemIndex
            ' This help entry sets neither IsHelpItem nor the help color, unlike the help items in
            ' the leaf builders.
            .ExecuteOnDBLClick = True
        End With

        LastItemIndex += 1
        globalNextSyntaxPosition_ = myLocalNextSyntaxPosition
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        With myCommandItems.Item(LastItemIndex)
            .DisplayName = "Repair"
            .FullName = "Split Detection and Repair"
            .SyntaxPosition = myLocalNextSyntaxPosition
            .Switch = "repair"
            .Index = LastItemIndex
            .SubCommandsCollection = P2P_PNRP_Cloud_Flush.InitializeNetshP2PPNRPCloudFlushData()
        End With

        LastItemIndex += 1
        globalNextSyntaxPosition_ = myLocalNextSyntaxPosition
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        With myCommandItems.Item(LastItemIndex)
            .DisplayName = "Set"
            .FullName = "Set Configuration"
            .SyntaxPosition = myLocalNextSyntaxPosition
            .Switch = "set"
            .Index = LastItemIndex
            ' The set subtree is built during this call, in the same way as the flush subtree
            ' above.
            .SubCommandsCollection = P2P_PNRP_Cloud_Set.InitializeNetshP2PPNRPCloudSetData()
        End With

        LastItemIndex += 1
        globalNextSyntaxPosition_ = myLocalNextSyntaxPosition
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        With myCommandItems.Item(LastItemIndex)
            .DisplayName = "Show"
            .FullName = "Show Configuration Information"
            .SyntaxPosition = myLocalNextSyntaxPosition
            .Switch = "show"
            .Index = LastItemIndex
            ' Building this entry also builds the whole show subtree, with its seven entries and
            ' their leaf collections.
            .SubCommandsCollection = P2P_PNRP_Cloud_Show.InitializeNetshP2PPNRPCloudShowData()
        End With

        LastItemIndex += 1
        globalNextSyntaxPosition_ = myLocalNextSyntaxPosition
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        With myCommandItems.Item(LastItemIndex)
            .DisplayName = "Start"
            .FullName = "Start a Cloud"
            .SyntaxPosition = myLocalNextSyntaxPosition
            .Switch = "start"
            .Index = LastItemIndex
            .SubCommandsCollection = P2P_PNRP_Cloud_Flush.InitializeNetshP2PPNRPCloudFlushData()
        End With

        LastItemIndex += 1
        globalNextSyntaxPosition_ = myLocalNextSyntaxPosition
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        With myCommandItems.Item(LastItemIndex)
            .DisplayName = "Synchronize"
            .FullName = "Synchronize a Cloud"
            .SyntaxPosition = myLocalNextSyntaxPosition
            .Switch = "synchronize"
            .Index = LastItemIndex
            ' The synchronize builder here in turn builds its host leaf and a further cloud flush
            ' collection.
            .SubCommandsCollection = P2P_PNRP_Cloud_Synchronize.InitializeNetshP2PPNRPCloudSynchronizeData()
        End With
        ' Eight entries leave LastItemIndex at 7, so Count is 8.
        myCommandItems.Count = LastItemIndex + 1

        Return myCommandItems
    End Function
End Module
