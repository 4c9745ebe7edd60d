''' <summary>
''' Builds the leaf parameter list for reg's unload operation: a root key limited to HKLM and HKU, a
''' subkey joined to it, and Help, with no file entry. Like the other reg leaf builders, it advances
''' the shared globalNextSyntaxPosition_ by one and numbers its three items from a local copy. The
''' subkey's dependency policy refers to the root key by its GUID.
''' </summary>
Module Reg_Unload
    Public Function InitializeRegUnloadData() As MyCommandItemCollection
        Dim TempMyCommandItemCollection As New MyCommandItemCollection
        TempMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        TempMyCommandItemCollection.IsEndOfBranch = True
        TempMyCommandItemCollection.CurrentlySelectedItemIndex = -1

        Dim TempMyCommandItem As New MyCommandItem
        Dim CurrentIndex_ As Int32 = -1

        ' Entering at G leaves the counter at G + 1 and gives the items SyntaxPosition G + 2, G +
        ' 3 and G + 4.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim CurrentSyntaxPosition_ = globalNextSyntaxPosition_

        TempMyCommandItem = InitializeMyCommandItem
        CurrentIndex_ += 1
        CurrentSyntaxPosition_ += 1
        TempMyCommandItem.Index = CurrentIndex_
        TempMyCommandItem.DisplayName = "root key"
        TempMyCommandItem.GUID = "0003-000001"
        TempMyCommandItem.ForceTextValueColorToSwitchColor = True
        ' No SharedValuesGroupIndex is set on this root key or on the subkey, unlike in
        ' Reg_Restore and Reg_Save.
        TempMyCommandItem.QuotingGroup = 1
        TempMyCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        TempMyCommandItem.IsRequired = True
        TempMyCommandItem.AutoQuote = True
        ' Only two SetComboBoxData calls follow, so the list holds HKLM then HKU.
        IncrementComboIndex(True, True)
        SetComboBoxData(TempMyCommandItem.ComboBoxItems, "HKLM", "hklm", IncrementComboIndex(False, False))
        SetComboBoxData(TempMyCommandItem.ComboBoxItems, "HKU", "hku", IncrementComboIndex(False, False))
        TempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempMyCommandItem.SyntaxPosition = CurrentSyntaxPosition_
        ReDim Preserve TempMyCommandItemCollection.Item(CurrentIndex_)
        TempMyCommandItemCollection.Item(CurrentIndex_) = TempMyCommandItem


        TempMyCommandItem = InitializeMyCommandItem
        CurrentIndex_ += 1
        CurrentSyntaxPosition_ += 1
        TempMyCommandItem.Index = CurrentIndex_
        TempMyCommandItem.DisplayName = "subkey"
        TempMyCommandItem.Switch = "\"
        ' 0003-000001 is the GUID set on this collection's root key item above.
        TempMyCommandItem.DependencyPolicies = "{0003-000001}^1~2"
        TempMyCommandItem.QuotingGroup = 1
        TempMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        TempMyCommandItem.IsRequired = True
        TempMyCommandItem.AutoQuote = True
        TempMyCommandItem.ConcatenateTextValueToPrevText = True
        TempMyCommandItem.ConcatenateSwitchToPrevText = True
        TempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempMyCommandItem.SyntaxPosition = CurrentSyntaxPosition_
        ReDim Preserve TempMyCommandItemCollection.Item(CurrentIndex_)
        TempMyCommandItemCollection.Item(CurrentIndex_) = TempMyCommandItem


        ' Declared plainly, not from InitializeMyCommandItem; only the fields set below are given
        ' values here.
        Dim TempMyCommandItem_ As MyCommandItem
        CurrentIndex_ += 1
        CurrentSyntaxPosition_ += 1
        TempMyCommandItem_.Index = CurrentIndex_
        TempMyCommandItem_.DisplayName = "Help"
        TempMyCommandItem_.Switch = "/?"
        TempMyCommandItem_.ExecuteOnDBLClick = True
        TempMyCommandItem_.PermanentBgColor = globalHelpItemBackgroundColoR_
        TempMyCommandItem_.IsHelpItem = True
        TempMyCommandItem_.SyntaxPosition = CurrentSyntaxPosition_
        ReDim Preserve TempMyCommandItemCollection.Item(CurrentIndex_)
        TempMyCommandItemCollection.Item(CurrentIndex_) = TempMyCommandItem_
        ' Count is last slot + 1 = 3.
        TempMyCommandItemCollection.Count = CurrentIndex_ + 1

        Return TempMyCommandItemCollection
    End Function
End Module
