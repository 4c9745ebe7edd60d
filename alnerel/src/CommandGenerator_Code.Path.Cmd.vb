' Builds the one-level option collection for the path command. It holds a path(s) text box with a
' folder browser, a check box that appends ;%path% to that text, a check box for the bare ;
' switch, and a Help item. Unlike the page file builders, it grows Item one slot per item and
' numbers its items from the shared counter globalNextSyntaxPosition_.
Option Explicit On

Module Path

    Public Function InitializePathData() As MyCommandItemCollection
        Dim lvData As New MyCommandItemCollection
        '-------------------------------
        lvData.ExtractDataOfSelectedItemOnly = False
        lvData.IsEndOfBranch = True
        lvData.CurrentlySelectedItemIndex = -1

        Dim lvDATAITEM As MyCommandItem = Nothing
        Dim lvIndex As Integer = -1

        ' Every call raises the shared counter by one and numbers its items from the next value.
        ' With the counter at 4 it becomes 5, and the four items get 6, 7, 8 and 9, but the
        ' counter itself is not moved past 5.
        globalNextSyntaxPosition_ += 1
        Dim lvSyntaxPosition As Integer = globalNextSyntaxPosition_

        '**********************************************************
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        lvSyntaxPosition += 1
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "path(s)"
            ' This item has no Switch; its exclusive list names the ; switch of the third item.
            .ExclusiveList = ";-"
            .InputControlType = InputControlTypeEnum.TextBox
            .BrowseDialogType = BrowseDialogTypeStruct.Folder
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lvSyntaxPosition
        End With
        ' Resizes to exactly lvIndex + 1 slots before each store, so the array never needs a final
        ' trim.
        ReDim Preserve lvData.Item(lvIndex)
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM
        '**********************************************************
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        lvSyntaxPosition += 1
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "append old path to new setting"
            .Switch = ";%path%"
            ' Refers to the first item by its DisplayName, path(s).
            .DependencyPolicies = "path(s)^1~2"
            .ExclusiveList = ";-"
            .InputControlType = InputControlTypeEnum.CheckBox
            ' Joins ;%path% onto the preceding text instead of writing it as a separate switch.
            .ConcatenateSwitchToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lvSyntaxPosition
        End With
        ReDim Preserve lvData.Item(lvIndex)
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM
        '**********************************************************
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        lvSyntaxPosition += 1
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "clear all search-path settings ( search only current directory)"
            .Switch = ";"
            ' Names the first item by its DisplayName path(s) and the second by its Switch
            ' ;%path%. This list must be edited if either of those values is renamed.
            .ExclusiveList = "-path(s)-;%path%-"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lvSyntaxPosition
        End With
        ReDim Preserve lvData.Item(lvIndex)
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM

        '**********************************************************
        Dim lvHelpDataItem As New MyCommandItem
        lvIndex += 1
        lvSyntaxPosition += 1
        With lvHelpDataItem
            .Index = lvIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = lvSyntaxPosition
        End With
        ReDim Preserve lvData.Item(lvIndex)
        lvData.Item(lvHelpDataItem.Index) = lvHelpDataItem

        ' Four items leave lvIndex at 3, so Count is 4.
        lvData.Count = lvIndex + 1
        Return lvData
    End Function

End Module
