''' <summary>
''' Builds the show branch of the PNRP cloud menu and the two leaf parameter lists under it. The
''' show builder adds help followed by six subcommands, and each subcommand both runs on
''' double-click and holds a child collection. Initialization, names and statistics call the
''' initialization leaf builder, whose optional cloud= input offers an "All Clouds" combo entry.
''' List, pnrpmode and seed call the list leaf builder, whose cloud= input is a plain text box. Each
''' call returns a new collection, and the show builder resets the shared globalNextSyntaxPosition_
''' before each entry, so every leaf starts numbering from the same value.
''' </summary>
Module P2P_PNRP_Cloud_Show_Initialization
    Public Function InitializeNetshP2PPNRPCloudShowInitializationData() As MyCommandItemCollection
        ' As a leaf, data comes from more than the selected item, and the collection marks the end
        ' of its branch.
        Dim myCommandItems As New MyCommandItemCollection With {.ExtractDataOfSelectedItemOnly = False, .IsEndOfBranch = True}
        myCommandItems.CurrentlySelectedItemIndex = -1
        Dim LastItemIndex As Integer = -1
        globalNextSyntaxPosition_ += 1 ' start syntax position with 1
        ' The local copy is raised once per item and not written back. Example: a global of 7
        ' before the call becomes 8, and cloud= and Help get positions 9 and 10.
        Dim myLocalNextSyntaxPosition As Integer = globalNextSyntaxPosition_

        Dim item_ As New MyCommandItem
        ' Each input item starts from the defaults returned by InitializeMyCommandItem, and the
        ' New instance above is discarded.
        item_ = InitializeMyCommandItem()
        With item_
            LastItemIndex += 1
            myLocalNextSyntaxPosition += 1
            .Index = LastItemIndex
            .DisplayName = "Cloud Name"
            .Switch = "cloud="
            ' This uses the same group 47 as the other cloud= items, so they share one values
            ' group.
            .SharedValuesGroupIndex = 47
            ' This is the only input in these files that has a combo list; it can also be typed
            ' into, and the list is filled just below.
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .AutoQuote = True
            ' This first counter call comes before any entry is added, and its result is
            ' discarded.
            IncrementComboIndex(True, True)
            ' The second counter call supplies the index for the single entry, which pairs "All
            ' Clouds" with "*".
            SetComboBoxData(.ComboBoxItems, "All Clouds", "*", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = myLocalNextSyntaxPosition
        End With
        ' The array grows by one slot and keeps earlier items before the new item is stored.
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        myCommandItems.Item(LastItemIndex) = item_

        ' Built with New only, the help item gets its look from IsHelpItem and the help color
        ' rather than from InitializeMyCommandItem.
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

        ' Two items end at index 1, so Count is 2.
        myCommandItems.Count = LastItemIndex + 1

        Return myCommandItems
    End Function
End Module

Module P2P_PNRP_Cloud_Show_List
    Public Function InitializeNetshP2PPNRPCloudShowListData() As MyCommandItemCollection
        ' This list leaf is set up the same way as the initialization leaf above: a leaf where
        ' data comes from more than the selected item.
        Dim myCommandItems As New MyCommandItemCollection With {.ExtractDataOfSelectedItemOnly = False, .IsEndOfBranch = True}
        myCommandItems.CurrentlySelectedItemIndex = -1
        Dim LastItemIndex As Integer = -1
        globalNextSyntaxPosition_ += 1 ' start syntax position with 1
        ' Example: a global of 7 before the call becomes 8, and cloud= and Help get positions 9
        ' and 10.
        Dim myLocalNextSyntaxPosition As Integer = globalNextSyntaxPosition_

        Dim item_ As New MyCommandItem
        item_ = InitializeMyCommandItem()
        With item_
            LastItemIndex += 1
            myLocalNextSyntaxPosition += 1
            .Index = LastItemIndex
            .DisplayName = "Cloud Name"
            .Switch = "cloud="
            .SharedValuesGroupIndex = 47
            ' Unlike the initialization leaf, this cloud= input is a plain text box with no combo
            ' entries. Neither leaf marks it as required.
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = myLocalNextSyntaxPosition
        End With
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        myCommandItems.Item(LastItemIndex) = item_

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

        ' Two items end at index 1, so Count is 2.
        myCommandItems.Count = LastItemIndex + 1

        Return myCommandItems
    End Function
End Module

Module P2P_PNRP_Cloud_Show
    Public Function InitializeNetshP2PPNRPCloudShowData() As MyCommandItemCollection
        ' As a branch, only the selected subcommand's data is extracted.
        Dim myCommandItems As New MyCommandItemCollection With {.ExtractDataOfSelectedItemOnly = True}
        myCommandItems.CurrentlySelectedItemIndex = -1
        Dim LastItemIndex As Integer = -1
        globalNextSyntaxPosition_ += 1 ' start syntax position with 1
        Dim myLocalNextSyntaxPosition As Integer = globalNextSyntaxPosition_
        LastItemIndex += 1
        ' Resetting before each entry gives every leaf below the same starting value: with a local
        ' of 7, each leaf builder raises the global to 8 and numbers its items 9 and 10.
        globalNextSyntaxPosition_ = myLocalNextSyntaxPosition
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        ' Help sits at slot 0 here, so the six subcommands have Index values 1 to 6.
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
            .DisplayName = "Initialization"
            .FullName = "Cloud Bootstrap Configuration/Status"
            .SyntaxPosition = myLocalNextSyntaxPosition
            .Switch = "initialization"
            .Index = LastItemIndex
            .ExecuteOnDBLClick = True
            ' Initialization, Names and Statistics each call this builder again, so each owns a
            ' separate collection with the same items.
            .SubCommandsCollection = P2P_PNRP_Cloud_Show_Initialization.InitializeNetshP2PPNRPCloudShowInitializationData()
        End With

        LastItemIndex += 1
        globalNextSyntaxPosition_ = myLocalNextSyntaxPosition
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        With myCommandItems.Item(LastItemIndex)
            .DisplayName = "List"
            .FullName = "List of Clouds"
            .SyntaxPosition = myLocalNextSyntaxPosition
            .Switch = "list"
            .Index = LastItemIndex
            .ExecuteOnDBLClick = True
            ' List, PNRPMode and Seed each call the list builder again and get separate
            ' collections.
            .SubCommandsCollection = P2P_PNRP_Cloud_Show_List.InitializeNetshP2PPNRPCloudShowListData()
        End With

        LastItemIndex += 1
        globalNextSyntaxPosition_ = myLocalNextSyntaxPosition
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        With myCommandItems.Item(LastItemIndex)
            .DisplayName = "Names"
            .FullName = "Locally Registered Names"
            .SyntaxPosition = myLocalNextSyntaxPosition
            .Switch = "names"
            .Index = LastItemIndex
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = P2P_PNRP_Cloud_Show_Initialization.InitializeNetshP2PPNRPCloudShowInitializationData()
        End With

        LastItemIndex += 1
        globalNextSyntaxPosition_ = myLocalNextSyntaxPosition
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        With myCommandItems.Item(LastItemIndex)
            ' Statistics and PNRPMode set no FullName, unlike the other subcommands here.
            .DisplayName = "Statistics"
            .SyntaxPosition = myLocalNextSyntaxPosition
            .Switch = "statistics"
            .Index = LastItemIndex
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = P2P_PNRP_Cloud_Show_Initialization.InitializeNetshP2PPNRPCloudShowInitializationData()
        End With

        LastItemIndex += 1
        globalNextSyntaxPosition_ = myLocalNextSyntaxPosition
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        With myCommandItems.Item(LastItemIndex)
            .DisplayName = "PNRPMode"
            .SyntaxPosition = myLocalNextSyntaxPosition
            .Switch = "pnrpmode"
            .Index = LastItemIndex
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = P2P_PNRP_Cloud_Show_List.InitializeNetshP2PPNRPCloudShowListData()
        End With

        LastItemIndex += 1
        globalNextSyntaxPosition_ = myLocalNextSyntaxPosition
        ReDim Preserve myCommandItems.Item(LastItemIndex)
        With myCommandItems.Item(LastItemIndex)
            .DisplayName = "Seed"
            .FullName = "SeedServer Configuration"
            .SyntaxPosition = myLocalNextSyntaxPosition
            .Switch = "seed"
            .Index = LastItemIndex
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = P2P_PNRP_Cloud_Show_List.InitializeNetshP2PPNRPCloudShowListData()
        End With
        ' Seven entries end at index 6, giving Count 7.
        myCommandItems.Count = LastItemIndex + 1


        Return myCommandItems
    End Function
End Module
