''' <summary>
''' Builds the end-of-branch page for the configuration state: one required combo box that uses
''' enabledDisabledCombo_ for its options, then a help entry. The array grows by one per item, and
''' syntax positions come from the shared globalNextSyntaxPosition_ counter, which is advanced once
''' per call.
''' </summary>
Module RemoteAccess_RemoteAccess_Set_Configuraton

#Region " netsh  RemoteAccess Set Configuraton Data Functions "

    Public Function InitializeNetshRemoteAccessRemoteAccessSetConfiguratonData() As MyCommandItemCollection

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
        ' With the global counter at N beforehand, it becomes N+1, the combo box takes N+2 and
        ' help takes N+3.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        localGlobalNavigationListItemID_ = globalNextSyntaxPosition_


        locMyCommandItem = Functions.InitializeMyCommandItem()

        ' The index and the syntax ID are both incremented before use, so the first item lands at
        ' index 0.
        localCurrentItemIndex = localCurrentItemIndex + 1
        localGlobalNavigationListItemID_ = localGlobalNavigationListItemID_ + 1
        With locMyCommandItem
            .Index = localCurrentItemIndex
            .DisplayName = "Configuration State"
            .Switch = "confstate="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' The options come from enabledDisabledCombo_ instead of being built locally, so
            ' changing them means editing that shared value.
            .ComboBoxItems = enabledDisabledCombo_
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = localGlobalNavigationListItemID_
        End With
        ' ReDim Preserve extends the array to the new index without losing earlier items.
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

        ' Two items leave the index at 1, giving Count = 2.
        locMyCommandItemCollection.Count = localCurrentItemIndex + 1

        Return locMyCommandItemCollection

    End Function

#End Region

End Module
