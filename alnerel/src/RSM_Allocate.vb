' Builds and returns the list of command-line items for allocating media: the shared media pool
' name item, four media and partition ID switches, an options list, a timeout, name and
' description text items, a GUID-only check box and a help item. Every item is added the same way.
' CurrentIndex and CurrentSyntaxPosition are bumped together, the Item array grows by one with
' ReDim Preserve, and the item is stored in the new slot. So each item's Index equals its array
' slot and its SyntaxPosition is always Index plus 3. Count is set once at the very end from the
' last index, so it must stay the final step after every item has been added.
Imports System.Runtime.InteropServices.Marshal
Imports VB = Microsoft.VisualBasic
Module RSM_Allocate
    Function InitializeRSMAllocateData() As MyCommandItemCollection
        Dim MyCommandItemCollectionData As New MyCommandItemCollection
        Dim MyCommandItemData As New MyCommandItem
        ' Starts at -1 so the first increment gives slot 0; after the last increment it holds the
        ' help item's slot, 12 in this list, which the Count line at the end turns into 13.
        Dim CurrentIndex As Integer = -1
        ' Starts at 2 and is bumped together with CurrentIndex before each item, so the first item
        ' gets 3 and every item gets its Index plus 3, ending at 15 for the help item.
        Dim CurrentSyntaxPosition As Integer = 2

        With MyCommandItemCollectionData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1 ' after a client ExtractData call, the selected item index i on the leaf is returned

            'Media Pool Name, Can include % 
            CurrentIndex = CurrentIndex + 1 : CurrentSyntaxPosition = CurrentSyntaxPosition + 1
            ' ReDim Preserve grows the array by one slot and keeps the items already stored; it
            ' has to run before the store below, because the slot does not exist until then.
            ReDim Preserve .Item(CurrentIndex)
            .Item(CurrentIndex) = InitializeRSMMediaPoolNameSharedSwitchData()
            ' The item from the shared builder is also placed in other command lists, at other
            ' positions, so its Index and SyntaxPosition are overwritten here, after the
            ' assignment, to match this list.
            .Item(CurrentIndex).Index = CurrentIndex
            .Item(CurrentIndex).SyntaxPosition = CurrentSyntaxPosition

            'Logical Media ID (Friendly Name)
            MyCommandItemData = InitializeMyCommandItem()
            CurrentIndex = CurrentIndex + 1 : CurrentSyntaxPosition = CurrentSyntaxPosition + 1
            With MyCommandItemData
                .Index = CurrentIndex
                .DisplayName = "Logical Media ID (Friendly Name)"
                ' The four ID switches form one group: each item's ExclusiveList names the other
                ' three, each followed by a dash. Adding or renaming a switch in this group means
                ' editing all four lists.
                .ExclusiveList = "/lg-/pg-/pf-"
                .Switch = "/lf"
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentIndex)
            .Item(CurrentIndex) = MyCommandItemData

            'Logical Media ID (GUID)
            MyCommandItemData = InitializeMyCommandItem()
            CurrentIndex = CurrentIndex + 1 : CurrentSyntaxPosition = CurrentSyntaxPosition + 1
            With MyCommandItemData
                .Index = CurrentIndex
                .DisplayName = "Logical Media ID (GUID)"
                .ExclusiveList = "/lf-/pg-/pf-"
                .Switch = "/lg"
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentIndex)
            .Item(CurrentIndex) = MyCommandItemData

            'Partition ID (Friendly Name)
            MyCommandItemData = InitializeMyCommandItem()
            CurrentIndex = CurrentIndex + 1 : CurrentSyntaxPosition = CurrentSyntaxPosition + 1
            With MyCommandItemData
                .Index = CurrentIndex
                .DisplayName = "Partition ID (Friendly Name)"
                .ExclusiveList = "/lg-/lf-/pg-"
                .Switch = "/pf"
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentIndex)
            .Item(CurrentIndex) = MyCommandItemData

            'Partition ID (GUID)
            MyCommandItemData = InitializeMyCommandItem()
            CurrentIndex = CurrentIndex + 1 : CurrentSyntaxPosition = CurrentSyntaxPosition + 1
            With MyCommandItemData
                .Index = CurrentIndex
                .DisplayName = "Partition ID (GUID)"
                .ExclusiveList = "/lg-/lf-/pf-"
                .Switch = "/pg"
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentIndex)
            .Item(CurrentIndex) = MyCommandItemData


            'Options
            MyCommandItemData = InitializeMyCommandItem()
            CurrentIndex = CurrentIndex + 1 : CurrentSyntaxPosition = CurrentSyntaxPosition + 1
            With MyCommandItemData
                .Index = CurrentIndex
                .DisplayName = "Options"
                .Switch = "/o"
                .InputControlType = InputControlTypeEnum.ComboBox
                ' ReDim to upper bound 2 gives three slots, 0 to 2. Count is a separate field and
                ' must equal the number of filled slots, so both lines must change together when
                ' an entry is added or removed.
                ReDim .ComboBoxItems.Item(2)
                .ComboBoxItems.Count = 3
                .ComboBoxItems.Item(0).DisplayName = "Prevent new media request submission if none allocatable with specified constraints."
                .ComboBoxItems.Item(0).Switch = "errunavail"
                .ComboBoxItems.Item(1).DisplayName = "Allocate media partition that cannot be shared with another app's logical media."
                .ComboBoxItems.Item(1).Switch = "new"
                .ComboBoxItems.Item(2).DisplayName = "Allocate the next partition of a previously allocated media using the NEW option."
                .ComboBoxItems.Item(2).Switch = "next"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentIndex)
            .Item(CurrentIndex) = MyCommandItemData


            'Timeout
            MyCommandItemData = InitializeMyCommandItem()
            CurrentIndex = CurrentIndex + 1 : CurrentSyntaxPosition = CurrentSyntaxPosition + 1
            With MyCommandItemData
                .Index = CurrentIndex
                .DisplayName = "Timeout (milliseconds)"
                .Switch = "/t"
                ' Uses TextAndComboBox rather than ComboBox. Its list has one entry, so ReDim to
                ' upper bound 0 makes one slot, matching Count 1.
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                ReDim .ComboBoxItems.Item(0)
                .ComboBoxItems.Count = 1
                .ComboBoxItems.Item(0).DisplayName = "Infinite"
                .ComboBoxItems.Item(0).Switch = "infinite"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentIndex)
            .Item(CurrentIndex) = MyCommandItemData

            'Logical Media Name
            MyCommandItemData = InitializeMyCommandItem()
            ' The name and description items below carry no ExclusiveList, so none of them is
            ' listed against the ID switches or against each other.
            CurrentIndex = CurrentIndex + 1 : CurrentSyntaxPosition = CurrentSyntaxPosition + 1
            With MyCommandItemData
                .Index = CurrentIndex
                .DisplayName = "Logical Media Name"
                .Switch = "/ln"
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentIndex)
            .Item(CurrentIndex) = MyCommandItemData

            'Logical Media Description
            MyCommandItemData = InitializeMyCommandItem()
            CurrentIndex = CurrentIndex + 1 : CurrentSyntaxPosition = CurrentSyntaxPosition + 1
            With MyCommandItemData
                .Index = CurrentIndex
                .DisplayName = "Logical Media Description"
                .Switch = "/ld"
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentIndex)
            .Item(CurrentIndex) = MyCommandItemData

            'Partition Name
            MyCommandItemData = InitializeMyCommandItem()
            CurrentIndex = CurrentIndex + 1 : CurrentSyntaxPosition = CurrentSyntaxPosition + 1
            With MyCommandItemData
                .Index = CurrentIndex
                .DisplayName = "Partition Name"
                .Switch = "/pn"
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentIndex)
            .Item(CurrentIndex) = MyCommandItemData

            'Partition Description
            MyCommandItemData = InitializeMyCommandItem()
            CurrentIndex = CurrentIndex + 1 : CurrentSyntaxPosition = CurrentSyntaxPosition + 1
            With MyCommandItemData
                .Index = CurrentIndex
                .DisplayName = "Partition Description"
                .Switch = "/pd"
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentIndex)
            .Item(CurrentIndex) = MyCommandItemData

            'Display only GUIDs
            MyCommandItemData = InitializeMyCommandItem()
            ' This check box item sets no ConcatenateTextValueToPrevText, unlike the text and list
            ' items above it.
            CurrentIndex = CurrentIndex + 1 : CurrentSyntaxPosition = CurrentSyntaxPosition + 1
            With MyCommandItemData
                .Index = CurrentIndex
                .DisplayName = "Display Only GUIDs"
                .Switch = "/b"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentIndex)
            .Item(CurrentIndex) = MyCommandItemData


            ' help
            Dim ci As New MyCommandItem
            CurrentIndex = CurrentIndex + 1 : CurrentSyntaxPosition = CurrentSyntaxPosition + 1
            With ci
                .Index = CurrentIndex
                .DisplayName = "Help"
                .Switch = "/?"
                ' ExecuteOnDBLClick and IsHelpItem are set only on this item in the list, and it
                ' takes the help background color instead of the group color used by every other
                ' item.
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = CurrentSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentIndex)
            .Item(CurrentIndex) = ci

            ' Count comes from the last index, not from the array length. With 13 items the last
            ' index is 12, so Count becomes 13. An item added after this line would be left out of
            ' Count.
            .Count = CurrentIndex + 1
        End With
        Return MyCommandItemCollectionData
    End Function
End Module
