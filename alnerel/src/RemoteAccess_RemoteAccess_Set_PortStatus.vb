''' <summary>
''' Builds the end-of-branch page for port status: one text input for the port name and a help
''' entry. Items are appended one at a time with ReDim Preserve. Syntax positions continue from the
''' shared globalNextSyntaxPosition_ counter, which each call advances by one.
''' </summary>
Module RemoteAccess_RemoteAccess_Set_PortStatus

#Region " netsh  RemoteAccess Set PortStatus Data Functions "

    Public Function InitializeNetshRemoteAccessRemoteAccessSetPortStatusData() As MyCommandItemCollection

        Dim locMyCommandItem As MyCommandItem
        Dim locMyCommandItemCollection As MyCommandItemCollection

        With locMyCommandItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With

        Dim localGlobalNavigationListItemID_ As Integer
        Dim localCurrentItemIndex As Integer

        'Initialize the item index and the syntax position
        localCurrentItemIndex = -1
        ' If the global counter is N on entry, it leaves at N+1; the port name then gets N+2 and
        ' help gets N+3.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        localGlobalNavigationListItemID_ = globalNextSyntaxPosition_


        locMyCommandItem = Functions.InitializeMyCommandItem()

        localCurrentItemIndex = localCurrentItemIndex + 1
        localGlobalNavigationListItemID_ = localGlobalNavigationListItemID_ + 1
        With locMyCommandItem
            .Index = localCurrentItemIndex
            .DisplayName = "Port Name"
            .Switch = "name="
            ' This text input sets neither IsRequired nor AutoQuote, unlike the inputs on the
            ' fixed-layout pages.
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = localGlobalNavigationListItemID_
        End With
        ' ReDim Preserve extends the array to the new index and keeps earlier items.
        ReDim Preserve locMyCommandItemCollection.Item(localCurrentItemIndex)
        locMyCommandItemCollection.Item(localCurrentItemIndex) = locMyCommandItem

        locMyCommandItem = New MyCommandItem
        With locMyCommandItem
            localCurrentItemIndex = localCurrentItemIndex + 1
            localGlobalNavigationListItemID_ = localGlobalNavigationListItemID_ + 1
            .Index = localCurrentItemIndex
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = localGlobalNavigationListItemID_
        End With
        ReDim Preserve locMyCommandItemCollection.Item(localCurrentItemIndex)
        locMyCommandItemCollection.Item(localCurrentItemIndex) = locMyCommandItem

        ' Two items leave the index at 1, so Count = 2.
        locMyCommandItemCollection.Count = localCurrentItemIndex + 1

        Return locMyCommandItemCollection

    End Function

#End Region

End Module
