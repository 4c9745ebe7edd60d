' Builds and returns the list of command-line items for dismounting media: four media and
' partition ID switches, a deferred-dismount check box and a help item. Items go into the Item
' array one slot at a time with ReDim Preserve, while Index and SyntaxPosition advance together so
' SyntaxPosition is always Index plus 3. The four ID items are each flagged IsRequired and name
' the other three in ExclusiveList. Count is set at the end from the last index, giving 6.
Imports System.Runtime.InteropServices.Marshal
Imports VB = Microsoft.VisualBasic
Module RSM_Dismount
    Function InitializeRSMDismountData() As MyCommandItemCollection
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
            CurrentIndex = CurrentIndex + 1 : CurrentSyntaxPosition = CurrentSyntaxPosition + 1
            With MyCommandItemData
                .Index = CurrentIndex
                .DisplayName = "Logical Media ID (Friendly Name)"
                ' The lists are symmetric: each of /lf, /lg, /pf and /pg names exactly the other
                ' three, each followed by a dash, so a change to one switch means editing three
                ' other lists.
                .ExclusiveList = "/lg-/pg-/pf-"
                .Switch = "/lf"
                ' IsRequired is set on all four ID items, as in the deallocate list. The check box
                ' and help item below leave it unset.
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
                .ExclusiveList = "/lf-/pg-/pf-"
                .Switch = "/lg"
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
                .ExclusiveList = "/lg-/lf-/pg-"
                .Switch = "/pf"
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
                .ExclusiveList = "/lg-/lf-/pf-"
                .Switch = "/pg"
                .IsRequired = True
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
                .DisplayName = "Mark Media As Dismountable But Keep In Drive"
                ' The option word is part of the switch itself, "/odeferred", and shown as a check
                ' box, rather than being a list entry under "/o" as in the allocate list.
                .Switch = "/odeferred"
                .InputControlType = InputControlTypeEnum.CheckBox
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

            ' Six items were added at indexes 0 to 5, so Count becomes 6 and the help item's
            ' SyntaxPosition is 8.
            .Count = CurrentIndex + 1
        End With
        Return MyCommandItemCollectionData
    End Function
End Module
