''' <summary>
''' Builds the end-of-branch page for acting on a connected client, growing the item array one entry
''' at a time instead of sizing it up front. Syntax positions come from the shared
''' globalNextSyntaxPosition_ counter, which this call advances once, so the numbers depend on how
''' many such builders ran before. Count is set only at the end, from the last index used.
''' </summary>
Module RemoteAccess_RemoteAccess_Set_Client

#Region " netsh  RemoteAccess Set Client Data Functions "

    Public Function InitializeNetshRemoteAccessRemoteAccessSetClientData() As MyCommandItemCollection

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
        ' The global counter is advanced by one: if it is N beforehand, it becomes N+1, and the
        ' local ID starts there.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        localGlobalNavigationListItemID_ = globalNextSyntaxPosition_


        locMyCommandItem = Functions.InitializeMyCommandItem()

        ' Both counters are incremented before each item. With the global at N beforehand, the
        ' first item gets index 0 and syntax position N+2, and later items follow at N+3 and N+4.
        localCurrentItemIndex = localCurrentItemIndex + 1
        localGlobalNavigationListItemID_ = localGlobalNavigationListItemID_ + 1
        With locMyCommandItem
            .Index = localCurrentItemIndex
            .DisplayName = "Client Name"
            .Switch = "name="
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = localGlobalNavigationListItemID_
        End With
        ' ReDim Preserve grows the array to end at the new index while keeping earlier items, so
        ' the item can only be stored after this resize.
        ReDim Preserve locMyCommandItemCollection.Item(localCurrentItemIndex)
        locMyCommandItemCollection.Item(localCurrentItemIndex) = locMyCommandItem
        locMyCommandItem = Functions.InitializeMyCommandItem()

        localCurrentItemIndex = localCurrentItemIndex + 1
        localGlobalNavigationListItemID_ = localGlobalNavigationListItemID_ + 1

        With locMyCommandItem
            .Index = localCurrentItemIndex
            .DisplayName = "State"
            .Switch = "state="
            .InputControlType = InputControlTypeEnum.ComboBox
            .IsRequired = True
            ' The result of this first IncrementComboIndex call is discarded. Each SetComboBoxData
            ' call then takes its slot argument from another call, so the two options are added in
            ' the order written.
            Declarations.IncrementComboIndex(True, True)
            Declarations.SetComboBoxData(.ComboBoxItems, "Disconnect client", "disconnect", Declarations.IncrementComboIndex(False, False))
            Declarations.SetComboBoxData(.ComboBoxItems, "Reset statistics for the client", "resetstats", Declarations.IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = localGlobalNavigationListItemID_
        End With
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

        ' Three items leave the index at 2, so Count becomes 3.
        locMyCommandItemCollection.Count = localCurrentItemIndex + 1

        Return locMyCommandItemCollection

    End Function

#End Region

End Module
