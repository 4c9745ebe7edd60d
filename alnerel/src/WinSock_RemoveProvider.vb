''' <summary>
''' Builds the input list for netsh winsock remove provider: a required catalog ID text box and a
''' help item, stored into a growing array and marked as the end of the branch. It fills the
''' function's implicit return variable and raises the shared syntax counter once, which WinSock
''' resets after calling it.
''' </summary>
Module WinSock_RemoveProvider

    Public Function InitializeNetshWinSockRemoveProviderData() As MyCommandItemCollection
        Dim ItemData As MyCommandItem
        With InitializeNetshWinSockRemoveProviderData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1 ' no item selected

            ItemData = New MyCommandItem
            Dim CurrentItemIndex As Integer = -1
            globalNextSyntaxPosition_ += 1
            ' With the counter at 8 on entry it becomes 9, the catalog ID takes position 10 and
            ' help takes 11.
            Dim CurrentItemSyntaxPosition As Integer = globalNextSyntaxPosition_

            ItemData = InitializeMyCommandItem
            With ItemData
                CurrentItemIndex += 1
                CurrentItemSyntaxPosition += 1
                .Index = CurrentItemIndex
                ' No Switch is set on the catalog ID, unlike the help item, which uses ?.
                .DisplayName = "catalog ID"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentItemSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = ItemData

            Dim ItemHELPdata As New MyCommandItem
            With ItemHELPdata
                CurrentItemIndex += 1
                CurrentItemSyntaxPosition += 1
                .Index = CurrentItemIndex
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = CurrentItemSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = ItemHELPdata

            .Count = CurrentItemIndex + 1
        End With
    End Function
End Module
