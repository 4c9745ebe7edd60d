' Builds and returns the list of command-line items for deallocating media: four media and
' partition ID switches and a help item, with no pool name item. Each ID item is flagged
' IsRequired and also names the other three in its ExclusiveList. Items are added by growing the
' Item array one slot at a time with ReDim Preserve, keeping SyntaxPosition equal to Index plus 3.
' Count is taken from the last index once every item is in place.
Imports System.Runtime.InteropServices.Marshal
Imports VB = Microsoft.VisualBasic
Module RSM_DeAllocate
    Function InitializeRSMDeAllocateData() As MyCommandItemCollection
        Dim MyCommandItemCollectionData As New MyCommandItemCollection
        Dim MyCommandItemData As New MyCommandItem
        Dim CurrentIndex As Integer = -1
        Dim CurrentSyntaxPosition As Integer = 2

        With MyCommandItemCollectionData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1 ' after a client ExtractData call, the selected item index i on the leaf is returned

            'Logical Media ID (Friendly Name)
            MyCommandItemData = InitializeMyCommandItem()
            ' Both counters are bumped before the item is filled. With no pool name item ahead of
            ' it, this first item lands at index 0 with SyntaxPosition 3.
            CurrentIndex = CurrentIndex + 1 : CurrentSyntaxPosition = CurrentSyntaxPosition + 1
            With MyCommandItemData
                .Index = CurrentIndex
                .DisplayName = "Logical Media ID (Friendly Name)"
                .Switch = "/lf"
                ' Each of the four ID items lists the other three ID switches, each followed by a
                ' dash. The four lists must be kept consistent when a switch in this group
                ' changes.
                .ExclusiveList = "/lg-/pg-/pf-"
                ' IsRequired is set on all four ID items, while the help item below does not set
                ' it.
                .IsRequired = True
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
                .Switch = "/lg"
                .ExclusiveList = "/lf-/pg-/pf-"
                .IsRequired = True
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
                .Switch = "/pf"
                .ExclusiveList = "/lg-/pg-/lf-"
                .IsRequired = True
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
                .Switch = "/pg"
                .ExclusiveList = "/lg-/pf-/lf-"
                .IsRequired = True
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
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
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = CurrentSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentIndex)
            .Item(CurrentIndex) = ci

            ' Five items were added, indexes 0 to 4, so Count becomes 5 and the help item sits at
            ' SyntaxPosition 7.
            .Count = CurrentIndex + 1
        End With
        Return MyCommandItemCollectionData
    End Function
End Module
