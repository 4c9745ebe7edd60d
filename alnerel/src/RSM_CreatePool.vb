' Builds and returns the list of command-line items for opening or creating a media pool: the
' shared pool name item, a pool type ID given either as a friendly name or as a GUID, an action
' list, two free-pool check boxes and a help item. Items are added in order, each one growing the
' Item array by one slot with ReDim Preserve. Index and SyntaxPosition advance together, so
' SyntaxPosition is always Index plus 3. Count is set last, from the final index.
Imports System.Runtime.InteropServices.Marshal
Imports VB = Microsoft.VisualBasic
Module RSM_CreatePool
    Function InitializeRSMCreatePoolData() As MyCommandItemCollection
        Dim MyCommandItemCollectionData As New MyCommandItemCollection
        Dim MyCommandItemData As New MyCommandItem
        Dim CurrentIndex As Integer = -1
        Dim CurrentSyntaxPosition As Integer = 2

        With MyCommandItemCollectionData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1 ' after a client ExtractData call, the selected item index i on the leaf is returned

            'Media Pool Name, Can include % 
            CurrentIndex = CurrentIndex + 1 : CurrentSyntaxPosition = CurrentSyntaxPosition + 1
            ' The slot must exist before the shared item is stored, so the array is grown first;
            ' with CurrentIndex at 0 this makes a one-slot array.
            ReDim Preserve .Item(CurrentIndex)
            .Item(CurrentIndex) = InitializeRSMMediaPoolNameSharedSwitchData()
            .Item(CurrentIndex).Index = CurrentIndex
            ' The shared builder's item is used at index 0 in other lists too, so Index and
            ' SyntaxPosition are set here after assignment; in this list they come to 0 and 3.
            .Item(CurrentIndex).SyntaxPosition = CurrentSyntaxPosition

            'media pool type id (Friendly name)
            MyCommandItemData = InitializeMyCommandItem()
            CurrentIndex = CurrentIndex + 1 : CurrentSyntaxPosition = CurrentSyntaxPosition + 1
            With MyCommandItemData
                .Index = CurrentIndex
                .DisplayName = "Media Pool Type ID (Friendly Name)"
                ' The two type ID items name only each other in ExclusiveList, "/tg-" here and
                ' "/tf-" below. Renaming either switch means updating the other item's list.
                .ExclusiveList = "/tg-"
                .Switch = "/tf"
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentIndex)
            .Item(CurrentIndex) = MyCommandItemData

            'media pool type id (GUID)
            MyCommandItemData = InitializeMyCommandItem()
            CurrentIndex = CurrentIndex + 1 : CurrentSyntaxPosition = CurrentSyntaxPosition + 1
            With MyCommandItemData
                .Index = CurrentIndex
                .DisplayName = "Media Pool Type ID (GUID)"
                .ExclusiveList = "/tf-"
                .Switch = "/tg"
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentIndex)
            .Item(CurrentIndex) = MyCommandItemData

            'Action
            MyCommandItemData = InitializeMyCommandItem()
            CurrentIndex = CurrentIndex + 1 : CurrentSyntaxPosition = CurrentSyntaxPosition + 1
            With MyCommandItemData
                .Index = CurrentIndex
                .DisplayName = "Action"
                .Switch = "/a"
                .InputControlType = InputControlTypeEnum.ComboBox
                ' Upper bound 2 gives slots 0 to 2, and Count 3 must be kept in step by hand
                ' whenever an action entry is added or removed.
                ReDim .ComboBoxItems.Item(2)
                .ComboBoxItems.Count = 3
                .ComboBoxItems.Item(0).DisplayName = "Open existing media pool."
                .ComboBoxItems.Item(0).Switch = "existing"
                .ComboBoxItems.Item(1).DisplayName = "Open existing media pool or create new one."
                .ComboBoxItems.Item(1).Switch = "always"
                .ComboBoxItems.Item(2).DisplayName = "Create new media pool."
                .ComboBoxItems.Item(2).Switch = "new"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentIndex)
            .Item(CurrentIndex) = MyCommandItemData

            'media Pool Can Draw Media From Free Pool
            MyCommandItemData = InitializeMyCommandItem()
            CurrentIndex = CurrentIndex + 1 : CurrentSyntaxPosition = CurrentSyntaxPosition + 1
            With MyCommandItemData
                .Index = CurrentIndex
                .DisplayName = "Media Pool Can Draw Media From Free Pool"
                .Switch = "/d"
                ' The two check box items below set no ConcatenateTextValueToPrevText, unlike the
                ' text and list items above.
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentIndex)
            .Item(CurrentIndex) = MyCommandItemData

            'media Pool Can Return Media To Free Pool
            MyCommandItemData = InitializeMyCommandItem()
            CurrentIndex = CurrentIndex + 1 : CurrentSyntaxPosition = CurrentSyntaxPosition + 1
            With MyCommandItemData
                .Index = CurrentIndex
                .DisplayName = "Media Pool Can Return Media To Free Pool"
                .Switch = "/r"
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
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = CurrentSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentIndex)
            .Item(CurrentIndex) = ci

            ' Seven items were added, indexes 0 to 6, so Count becomes 7. The help item's
            ' SyntaxPosition is 9.
            .Count = CurrentIndex + 1
        End With
        Return MyCommandItemCollectionData
    End Function
End Module
