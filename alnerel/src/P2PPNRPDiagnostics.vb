''' <summary>
''' Builds the PNRP diagnostics part of the command menu as nested MyCommandItemCollection values,
''' from the top menu down to a leaf of text inputs. The top builder adds dump, ping and help
''' entries. The ping builder adds host, help and seed-server entries, and its host entry calls the
''' leaf builder that holds the required host= and cloud= inputs and a help item. Each builder
''' raises the shared globalNextSyntaxPosition_ on entry. The two branch builders reset that counter
''' to their own value before each entry, so every child subtree of one menu starts from the same
''' number.
''' </summary>
Module P2P_PNRP_Diagnostics_Ping_Host
    Public Function InitializeNetshP2PPNRPDiagnosticsPingHostData() As MyCommandItemCollection
        ' As a leaf, this collection does not limit extraction to the selected item, unlike the
        ' branch builders below, and it is flagged as the end of its branch.
        Dim myCommandItems As New MyCommandItemCollection With {.ExtractDataOfSelectedItemOnly = False, .IsEndOfBranch = True}
        ' -1 marks that nothing is selected, because real items start at slot 0.
        myCommandItems.CurrentlySelectedItemIndex = -1
        ' LastItemIndex is raised before each item is added, so the first item lands in slot 0.
        Dim LastItemIndex As Integer = -1
        globalNextSyntaxPosition_ += 1 ' start syntax position with 1
        ' The local copy is raised once per item and never written back, so the global keeps the
        ' value it got on entry. Example: a global of 3 before the call becomes 4, and host=,
        ' cloud= and Help get syntax positions 5, 6 and 7.
        Dim myLocalNextSyntaxPosition As Integer = globalNextSyntaxPosition_

        Dim item_ As New MyCommandItem
        ' The New instance is replaced at once, so the item's fields start from whatever
        ' InitializeMyCommandItem returns.
        item_ = InitializeMyCommandItem()
        With item_
            LastItemIndex += 1
            myLocalNextSyntaxPosition += 1
            .Index = LastItemIndex
            .DisplayName = "Host Name/IP Address"
            .Switch = "host="
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = myLocalNextSyntaxPosition
        End With
        ' ReDim Preserve grows the array by one slot and keeps the earlier items; the slot must
        ' exist before the assignment below.
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        myCommandItems.Item(LastItemIndex) = item_

        item_ = InitializeMyCommandItem()
        With item_
            LastItemIndex += 1
            myLocalNextSyntaxPosition += 1
            .Index = LastItemIndex
            .DisplayName = "Cloud Name"
            .Switch = "cloud="
            ' Every cloud= item in these files uses group 47, so they all share one values group.
            .SharedValuesGroupIndex = 47
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = myLocalNextSyntaxPosition
        End With
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        myCommandItems.Item(LastItemIndex) = item_

        ' The help item is created with New only, not InitializeMyCommandItem; IsHelpItem and the
        ' help color set it apart from the input items.
        Dim HelpItem As New MyCommandItem
        With HelpItem
            LastItemIndex += 1
            myLocalNextSyntaxPosition += 1
            .Index = LastItemIndex
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = myLocalNextSyntaxPosition
        End With
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        myCommandItems.Item(LastItemIndex) = HelpItem

        ' Count is stored apart from the array, so it must match the last index: three items leave
        ' LastItemIndex at 2 and give Count 3.
        myCommandItems.Count = LastItemIndex + 1

        Return myCommandItems
    End Function
End Module

Module P2P_PNRP_Diagnostics_Ping
    Public Function InitializeNetshP2PPNRPDiagnosticsPingData() As MyCommandItemCollection
        ' As a branch, only the selected entry's data is extracted, and IsEndOfBranch is not set
        ' here.
        Dim myCommandItems As New MyCommandItemCollection With {.ExtractDataOfSelectedItemOnly = True}
        myCommandItems.CurrentlySelectedItemIndex = -1
        Dim LastItemIndex As Integer = -1
        globalNextSyntaxPosition_ += 1 ' start syntax position with 1
        Dim myLocalNextSyntaxPosition As Integer = globalNextSyntaxPosition_
        LastItemIndex += 1
        ' The global is reset before each entry so that each child builder starts from the same
        ' value, however far the previous child raised it. Example: with a local of 2, the Host
        ' child raises the global to 3, and the next entry sets it back to 2.
        globalNextSyntaxPosition_ = myLocalNextSyntaxPosition
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        ' Branch entries are written in place on the new array slot, without
        ' InitializeMyCommandItem.
        With myCommandItems.Item(LastItemIndex)
            .DisplayName = "Host"
            .SyntaxPosition = myLocalNextSyntaxPosition
            .Switch = "host"
            .Index = LastItemIndex
            ' Each call creates a new collection, so this subtree belongs to this entry alone.
            .SubCommandsCollection = P2P_PNRP_Diagnostics_Ping_Host.InitializeNetshP2PPNRPDiagnosticsPingHostData()
        End With

        LastItemIndex += 1
        globalNextSyntaxPosition_ = myLocalNextSyntaxPosition
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        With myCommandItems.Item(LastItemIndex)
            .DisplayName = "Help"
            .SyntaxPosition = myLocalNextSyntaxPosition
            .Switch = "?"
            .Index = LastItemIndex
            .ExecuteOnDBLClick = True
        End With

        LastItemIndex += 1
        globalNextSyntaxPosition_ = myLocalNextSyntaxPosition
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        With myCommandItems.Item(LastItemIndex)
            .DisplayName = "Seed Server"
            .SyntaxPosition = myLocalNextSyntaxPosition
            .Switch = "seed"
            .Index = LastItemIndex
            ' The seed-server entry calls the cloud flush builder, which several cloud menu
            ' entries also use.
            .SubCommandsCollection = P2P_PNRP_Cloud_Flush.InitializeNetshP2PPNRPCloudFlushData()
        End With
        myCommandItems.Count = LastItemIndex + 1

        Return myCommandItems
    End Function
End Module

Module P2P_PNRP_Diagnostics
    Public Function InitializeNetshP2PPNRPDiagnosticsData() As MyCommandItemCollection
        Dim myCommandItems As New MyCommandItemCollection With {.ExtractDataOfSelectedItemOnly = True}
        myCommandItems.CurrentlySelectedItemIndex = -1
        Dim LastItemIndex As Integer = -1
        globalNextSyntaxPosition_ += 1 ' start syntax position with 1
        Dim myLocalNextSyntaxPosition As Integer = globalNextSyntaxPosition_
        LastItemIndex += 1
        globalNextSyntaxPosition_ = myLocalNextSyntaxPosition
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        With myCommandItems.Item(LastItemIndex)
            .DisplayName = "Dump"
            .FullName = "Display configuration script"
            .SyntaxPosition = myLocalNextSyntaxPosition
            .Switch = "dump"
            .Index = LastItemIndex
            .ExecuteOnDBLClick = True
        End With

        LastItemIndex += 1
        globalNextSyntaxPosition_ = myLocalNextSyntaxPosition
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        With myCommandItems.Item(LastItemIndex)
            .DisplayName = "Ping"
            .FullName = "Ping PNRP Nodes"
            .SyntaxPosition = myLocalNextSyntaxPosition
            .Switch = "ping"
            .Index = LastItemIndex
            ' Calling the ping builder here also builds its host leaf, so the whole ping subtree
            ' exists once this menu is built.
            .SubCommandsCollection = P2P_PNRP_Diagnostics_Ping.InitializeNetshP2PPNRPDiagnosticsPingData()
        End With

        LastItemIndex += 1
        globalNextSyntaxPosition_ = myLocalNextSyntaxPosition
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        With myCommandItems.Item(LastItemIndex)
            .DisplayName = "Help"
            .SyntaxPosition = myLocalNextSyntaxPosition
            .Switch = "?"
            .Index = LastItemIndex
            .ExecuteOnDBLClick = True
        End With
        ' Three entries leave LastItemIndex at 2, so Count is 3.
        myCommandItems.Count = LastItemIndex + 1

        Return myCommandItems
    End Function
End Module
