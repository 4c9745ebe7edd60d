''' <summary>
''' Builds and returns the option list for retrieving root trust anchors: the shared server switch
''' first, then a /f checkbox that skips confirmation, then a /? help item. Each entry is appended
''' by raising a running index and growing the item array with ReDim Preserve, and Count comes from
''' that index at the end.
''' </summary>
Module DNSCMD_RetrieveRootTrustAnchors

    Public Function InitializeDNSCMDRetrieveRootTrustAnchorsData() As MyCommandItemCollection
        Dim MyTempItem As New MyCommandItem, MyTempCollection As New MyCommandItemCollection
        ' The index starts at -1 so the first increment yields slot 0. The syntax counter is
        ' raised before each local item, so /f gets position 4 and /? gets 5.
        Dim IndexOfCurrentItem As Integer = -1, CntrOfCurrentSyntaxPosition As Integer = 3

        With MyTempCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            '/server shared switch
            IndexOfCurrentItem += 1
            ' ReDim Preserve keeps earlier entries while adding the slot about to be assigned.
            ReDim Preserve .Item(IndexOfCurrentItem)
            .Item(IndexOfCurrentItem) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData

            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "Do not ask for confirmation"
                .Switch = "/f"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            Dim helpItem As New MyCommandItem
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With helpItem
                .Index = IndexOfCurrentItem
                .DisplayName = "Help"
                .Switch = "/?"
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = helpItem

            ' Last index plus one, here 2 + 1 = 3 items.
            .Count = IndexOfCurrentItem + 1
        End With

        Return MyTempCollection
    End Function

End Module
