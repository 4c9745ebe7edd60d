Option Strict Off
Option Explicit On

''' <summary>
''' This module holds one function that builds the mount option table. It keeps no module state, so
''' each call returns a new collection filled with new rows.
''' </summary>
Friend Module RSM_Mount
    
    ''' <summary>
    ''' Builds the option table for the mount command. It has ten identifier rows, three choice rows
    ''' and help, giving Index 0 to 13 and syntax positions 3 to 16.
    ''' </summary>
    Public Function InitializeRSMMountData() As MyCommandItemCollection

        ' Reused for every row except help. It is reassigned from InitializeMyCommandItem at the
        ' top of each block, so a field left unset in one row takes the initializer's value, not
        ' the previous row's.
        Dim i_MyCommandItem As MyCommandItem
        Dim o_MyCommandItemCollection As New MyCommandItemCollection
        ' The two counters advance together once per row, so sytaxPosition is always itemIdx + 3.
        ' Inserting a row moves the Index and SyntaxPosition of every later row.
        Dim itemIdx, sytaxPosition As Integer

        ' These settings match those of the free-media and inventory tables. A
        ' CurrentlySelectedItemIndex of -1 lies below every row's Index, so at the start it
        ' matches no row.
        With o_MyCommandItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With

        ' Starting at -1 lets every block increment before assigning, so the first row gets Index
        ' 0 with no special case.
        itemIdx = -1
        ' After the first increment, the first row lands at syntax position 3.
        sytaxPosition = 2

        ' The logical media pair takes Index 0 and 1, at positions 3 and 4, and uses group 1
        ' colour.
        i_MyCommandItem = Functions.InitializeMyCommandItem()
        With i_MyCommandItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Logical Media ID (FriendlyName)"
            ' In this table /lf and /lg label logical media. The free-media and inventory tables
            ' use the same switches for library rows, so what a switch refers to depends on the
            ' table.
            .Switch = "/lf"
            ' The exclusion lists are kept symmetric, so every switch named here also names /lf in
            ' its own list. Adding or renaming a switch means editing each list that should refer
            ' to it. The logical media and partition rows exclude every other identifier switch.
            .ExclusiveList = "/lg-/pf-/pg-/sf-/sg-/cf-/cg-/df-/dg-"
            ' None of the identifier rows sets IsRequired, unlike the library rows in the
            ' inventory table.
            .InputControlType = InputControlTypeEnum.TextBox
            ' ConcatenateTextValueToPrevText is set on all thirteen rows other than help. The help
            ' row leaves it at its type default.
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sytaxPosition
            ' ReDim Preserve grows the array to upper bound itemIdx and keeps the earlier rows.
            ' Without Preserve, each block would clear the rows stored before it.
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            ' Each row is stored at the array position equal to its Index.
            o_MyCommandItemCollection.Item(itemIdx) = i_MyCommandItem
        End With


        i_MyCommandItem = Functions.InitializeMyCommandItem()
        With i_MyCommandItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Logical Media ID (GUID)"
            .Switch = "/lg"
            ' Each exclusion list leaves out the row's own switch and starts with its other form,
            ' here /lf. Every entry, the last included, ends with a hyphen.
            .ExclusiveList = "/lf-/pf-/pg-/sf-/sg-/cf-/cg-/df-/dg-"
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sytaxPosition
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = i_MyCommandItem
        End With

        ' The partition pair takes Index 2 and 3, at positions 5 and 6.
        i_MyCommandItem = Functions.InitializeMyCommandItem()
        With i_MyCommandItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Partition ID (FriendlyName)"
            .Switch = "/pf"
            ' This list names the same nine identifier switches as the logical media lists do. So
            ' these four rows exclude each other and every slot, changer and drive row.
            .ExclusiveList = "/pg-/lf-/lg-/sf-/sg-/cf-/cg-/df-/dg-"
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            ' Partition rows use the group 5 colour, which keeps them apart from the group 1
            ' logical media rows they exclude.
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
            .DisplayName = "Partition ID (GUID)"
            .Switch = "/pg"
            .ExclusiveList = "/pf-/lf-/lg-/sf-/sg-/cf-/cg-/df-/dg-"
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_5_BackgroundColoR_
            .SyntaxPosition = sytaxPosition
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = i_MyCommandItem
        End With


        ' The slot pair takes Index 4 and 5, at positions 7 and 8.
        i_MyCommandItem = Functions.InitializeMyCommandItem()
        With i_MyCommandItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Slot ID (Friendly Name)"
            .Switch = "/sf"
            ' Slot, changer and drive rows exclude only their own other form plus the logical
            ' media and partition switches. One slot, one changer and one drive switch can
            ' therefore appear together.
            .ExclusiveList = "/sg-/pf-/pg-/lf-/lg-"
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
            .DisplayName = "Slot ID (GUID)"
            .Switch = "/sg"
            .ExclusiveList = "/sf-/pf-/pg-/lf-/lg-"
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = sytaxPosition
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = i_MyCommandItem
        End With


        ' The changer pair takes Index 6 and 7, at positions 9 and 10. Slot, changer and drive
        ' rows all share group 2 colour, so colour alone does not tell them apart.
        i_MyCommandItem = Functions.InitializeMyCommandItem()
        With i_MyCommandItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Changer ID (Friendly Name)"
            .Switch = "/cf"
            .ExclusiveList = "/cg-/pf-/pg-/lf-/lg-"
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
            .DisplayName = "Changer ID (GUID)"
            .Switch = "/cg"
            .ExclusiveList = "/cf-/pf-/pg-/lf-/lg-"
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = sytaxPosition
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = i_MyCommandItem
        End With


        ' The drive pair takes Index 8 and 9, at positions 11 and 12. These are the only rows in
        ' this table with a dependency policy.
        i_MyCommandItem = Functions.InitializeMyCommandItem()
        With i_MyCommandItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Drive ID (Friendly Name)"
            ' Both drive rows carry identical policy text, so a change here must be copied to the
            ' GUID row.
            .DependencyPolicies = "/odrive^13~0"
            .Switch = "/df"
            .ExclusiveList = "/dg-/pf-/pg-/lf-/lg-"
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
            ' The policy text starts with the same characters as the Options switch /o joined to
            ' its fourth choice's Switch, drive. Renaming either of those would leave the two out
            ' of step.
            .DependencyPolicies = "/odrive^13~0"
            .Switch = "/dg"
            .ExclusiveList = "/df-/pf-/pg-/lf-/lg-"
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = sytaxPosition
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = i_MyCommandItem
        End With


        ' The Options row sits at Index 10 and position 13. It is the first of three
        ' TextAndComboBox rows, and each of them fills ComboBoxItems with a plain ReDim and then
        ' writes its own Count.
        i_MyCommandItem = Functions.InitializeMyCommandItem()
        With i_MyCommandItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Options"
            .Switch = "/o"
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            ' There are five choices with upper bound 4, and Count must follow the ReDim.
            ReDim .ComboBoxItems.Item(4)
            ' Writing Item(5) without first raising the ReDim bound would throw
            ' IndexOutOfRangeException. So the bound, Count and the filled items must change
            ' together.
            .ComboBoxItems.Count = 5
            ' Each choice pairs a readable DisplayName with a one-word, lower-case Switch value.
            .ComboBoxItems.Item(0).DisplayName = "Generate error if either media or drive is not available."
            .ComboBoxItems.Item(0).Switch = "errunavail"
            .ComboBoxItems.Item(1).DisplayName = "Mount for read access."
            .ComboBoxItems.Item(1).Switch = "read"
            .ComboBoxItems.Item(2).DisplayName = "Mount for write access."
            .ComboBoxItems.Item(2).Switch = "write"
            .ComboBoxItems.Item(3).DisplayName = "Mount specified drive guid or name."
            .ComboBoxItems.Item(3).Switch = "drive"
            .ComboBoxItems.Item(4).DisplayName = "Return error if media is not on-line."
            .ComboBoxItems.Item(4).Switch = "offline"
            .ConcatenateTextValueToPrevText = True
            ' Options, Priority and Timeout share the group 4 colour.
            .PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = sytaxPosition
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = i_MyCommandItem
        End With


        ' The Priority row sits at Index 11, position 14.
        i_MyCommandItem = Functions.InitializeMyCommandItem()
        With i_MyCommandItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Priority"
            .Switch = "/r"
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            ' The priority choices are listed from highest to lowest, and each switch value is the
            ' lower-case form of its label.
            ReDim .ComboBoxItems.Item(4)
            .ComboBoxItems.Count = 5
            .ComboBoxItems.Item(0).DisplayName = "Highest"
            .ComboBoxItems.Item(0).Switch = "highest"
            .ComboBoxItems.Item(1).DisplayName = "High"
            .ComboBoxItems.Item(1).Switch = "high"
            .ComboBoxItems.Item(2).DisplayName = "Normal"
            .ComboBoxItems.Item(2).Switch = "normal"
            .ComboBoxItems.Item(3).DisplayName = "Low"
            .ComboBoxItems.Item(3).Switch = "low"
            .ComboBoxItems.Item(4).DisplayName = "Lowest"
            .ComboBoxItems.Item(4).Switch = "lowest"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = sytaxPosition
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = i_MyCommandItem
        End With

        ' The Timeout row sits at Index 12, position 15. Its label asks for milliseconds, while
        ' its only listed choice is infinite.
        i_MyCommandItem = Functions.InitializeMyCommandItem()
        With i_MyCommandItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Timeout (milliseconds)"
            .Switch = "/t"
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            ' This row has a single choice, with upper bound 0 and Count 1.
            ReDim .ComboBoxItems.Item(0)
            .ComboBoxItems.Count = 1
            .ComboBoxItems.Item(0).DisplayName = "Infinite"
            .ComboBoxItems.Item(0).Switch = "infinite"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = sytaxPosition
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = i_MyCommandItem
        End With

        ' This row is built without InitializeMyCommandItem, so any field not set here keeps its
        ' type default.
        Dim helpItem As MyCommandItem
        ' The help row sits at Index 13, position 16. It is the only row that sets
        ' ExecuteOnDBLClick and IsHelpItem, and it sets no ExclusiveList, unlike the identifier
        ' rows.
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
            ' This is the same growth step as for the other rows. After it, the array holds 14
            ' elements, with upper bound 13.
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = helpItem
        End With


        ' Fourteen rows give a Count of 14.
        o_MyCommandItemCollection.Count = itemIdx + 1

        ' Assigning to the function name returns the collection. Count was set just above because
        ' the collection keeps it separately from the array.
        InitializeRSMMountData = o_MyCommandItemCollection

    End Function

End Module
