Option Explicit On
Imports System
Imports Microsoft.VisualBasic
Imports System.Environment
Module RSS_Media
    ''' <summary>
    ''' Top-level media menu with four actions, each carrying its full leaf list. Entries take index
    ''' 0..3, all at syntax position 3, one below the first option position of every child list.
    ''' </summary>
    Public Function InitializeRSSMediaData() As MyCommandItemCollection

        Dim retCollection As New MyCommandItemCollection
        ' At this level only the selected action's data is extracted, unlike the child lists,
        ' which set this to False.
        retCollection.ExtractDataOfSelectedItemOnly = True
        retCollection.CurrentlySelectedItemIndex = -1
        Dim I_ As Integer = -1
        ' All four actions share position 3; sp_ is never incremented in this function.
        Dim sp_ As Integer = 3

        I_ += 1
        ReDim Preserve retCollection.Item(I_)
        retCollection.Item(I_).DisplayName = "Delete"
        retCollection.Item(I_).SyntaxPosition = sp_
        retCollection.Item(I_).Switch = "delete"
        retCollection.Item(I_).Index = I_
        'build all sub-branches regardless of their relation to the global selection of the main branch (this way the child rebuild is not necessary)
        retCollection.Item(I_).SubCommandsCollection = RSS_Media_Delete.InitializeRSSMediaDeleteData()

        I_ += 1
        ReDim Preserve retCollection.Item(I_)
        retCollection.Item(I_).DisplayName = "Recreate master"
        retCollection.Item(I_).SyntaxPosition = sp_
        retCollection.Item(I_).Switch = "recreatemaster"
        retCollection.Item(I_).Index = I_
        'build all sub-branches regardless of their relation to the global selection of the main branch (this way the child rebuild is not necessary)
        retCollection.Item(I_).SubCommandsCollection = RSS_Media_RecreateMaster.InitializeRSSMediaRecreateMasterData()

        I_ += 1
        ReDim Preserve retCollection.Item(I_)
        retCollection.Item(I_).DisplayName = "Show"
        retCollection.Item(I_).SyntaxPosition = sp_
        retCollection.Item(I_).Switch = "show"
        retCollection.Item(I_).Index = I_
        'build all sub-branches regardless of their relation to the global selection of the main branch (this way the child rebuild is not necessary)
        retCollection.Item(I_).SubCommandsCollection = RSS_Media_Show.InitializeRSSMediaShowData()

        I_ += 1
        ReDim Preserve retCollection.Item(I_)
        retCollection.Item(I_).DisplayName = "Synchronize"
        retCollection.Item(I_).SyntaxPosition = sp_
        retCollection.Item(I_).Switch = "synchronize"
        retCollection.Item(I_).Index = I_
        'build all sub-branches regardless of their relation to the global selection of the main branch (this way the child rebuild is not necessary)
        retCollection.Item(I_).SubCommandsCollection = RSS_Media_Synchronize.InitializeRSSMediaSynchronizeData()


        ' Count must cover all four entries: 3 + 1 = 4.
        retCollection.Count = I_ + 1
        InitializeRSSMediaData = retCollection
    End Function


End Module
