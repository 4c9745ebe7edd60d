''' <summary>
''' Builds the one-level option list for a boot setting: a required combo box offering bad or ok,
''' followed by a Help item, returned as a collection marked as end of branch. It lowers the shared
''' globalNextSyntaxPosition_ by two and numbers its items from two above that lowered value.
''' </summary>
Module ServiceController_Boot

    Public Function InitializeServiceControllerBootData() As MyCommandItemCollection
        Dim MyCommandItemCollection As New MyCommandItemCollection
        '''''''''''''''''''''''''''''''''''''''
        MyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollection.IsEndOfBranch = True
        MyCommandItemCollection.CurrentlySelectedItemIndex = -1
        '''''''' local variables to help in coding when creating rules and processing arguments
        Dim LocalMyCommandItem As New MyCommandItem
        Dim localItemCount As Integer = -1
        Dim tempGlobalNextSyntaxPosition As Integer


        'Boot []
        globalNextSyntaxPosition_ -= 2  ' (2) must be the number of commandItems preceding the real commands
        ' With the counter at 10 on entry it drops to 8, the local copy climbs back to 10, and the
        ' items take 11 (setting) and 12 (Help); the counter stays at 8 after return.
        tempGlobalNextSyntaxPosition = globalNextSyntaxPosition_
        tempGlobalNextSyntaxPosition += 2
        LocalMyCommandItem = InitializeMyCommandItem()
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalMyCommandItem.Index = localItemCount
        LocalMyCommandItem.DisplayName = "setting"
        LocalMyCommandItem.InputControlType = InputControlTypeEnum.ComboBox ' ComboBox
        LocalMyCommandItem.IsRequired = True
        LocalMyCommandItem.AutoQuote = True
        ' This call runs once before the entries, and each SetComboBoxData receives a new
        ' IncrementComboIndex(False, False) result, so listing order sets the order of those
        ' calls.
        IncrementComboIndex(True, True)
        SetComboBoxData(LocalMyCommandItem.ComboBoxItems, "last boot was bad ", "bad", IncrementComboIndex(False, False))
        SetComboBoxData(LocalMyCommandItem.ComboBoxItems, "save last boot as the last-known good boot configuration", "ok", IncrementComboIndex(False, False))
        LocalMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        LocalMyCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalMyCommandItem

        ' make an entry for the help item as the very last one
        Dim LocalHelpCommandItem As New MyCommandItem
        ' Help here is built with New rather than InitializeMyCommandItem and gets no Switch,
        ' unlike the schtasks Help items.
        localItemCount += 1
        tempGlobalNextSyntaxPosition += 1
        LocalHelpCommandItem.Index = localItemCount
        LocalHelpCommandItem.DisplayName = "Help"
        LocalHelpCommandItem.ExecuteOnDBLClick = True
        LocalHelpCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        LocalHelpCommandItem.IsHelpItem = True
        LocalHelpCommandItem.SyntaxPosition = tempGlobalNextSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(localItemCount)
        MyCommandItemCollection.Item(localItemCount) = LocalHelpCommandItem
        '''''''''''''''''''''''''''''''''''''''''''
        ' final assignment before returning value back to call
        MyCommandItemCollection.Count = localItemCount + 1
        Return MyCommandItemCollection
    End Function
End Module
