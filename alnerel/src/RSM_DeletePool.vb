' Builds and returns a two-item command list: the shared media pool name item followed by a help
' item. Its SyntaxPosition values are 3 and 4.
Imports System.Runtime.InteropServices.Marshal
Imports VB = Microsoft.VisualBasic
Module RSM_DeletePool
    Function InitializeRSMDeletePoolData() As MyCommandItemCollection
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
            ReDim Preserve .Item(CurrentIndex)
            ' The shared item's Index and SyntaxPosition are overwritten on the next lines, here
            ' with 0 and 3.
            .Item(CurrentIndex) = InitializeRSMMediaPoolNameSharedSwitchData()
            .Item(CurrentIndex).Index = CurrentIndex
            .Item(CurrentIndex).SyntaxPosition = CurrentSyntaxPosition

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

            ' The last index is 1, so Count is 2. Count must stay the last step after every item
            ' has been added.
            .Count = CurrentIndex + 1
        End With
        Return MyCommandItemCollectionData
    End Function
End Module
