''' <summary>
''' Builds the leaf parameter list shared by the restore and load operations of reg: a root key
''' picked from a combo box, a subkey joined to it, a hive file chosen through a file-open dialog,
''' and Help. It advances the shared globalNextSyntaxPosition_ by exactly one and numbers its four
''' items from a local copy, so a caller building several siblings must reset the counter between
''' calls. The subkey's dependency policy names the root key by its GUID string, so the two must
''' change together.
''' </summary>
Module Reg_Restore
    Public Function InitializeRegRestoreData() As MyCommandItemCollection
        Dim TempMyCommandItemCollection As New MyCommandItemCollection
        TempMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        ' This leaf sets ExtractDataOfSelectedItemOnly False and IsEndOfBranch True, unlike the
        ' top-level reg list.
        TempMyCommandItemCollection.IsEndOfBranch = True
        TempMyCommandItemCollection.CurrentlySelectedItemIndex = -1

        Dim TempMyCommandItem As New MyCommandItem
        Dim CurrentIndex_ As Int32 = -1

        ' Example: entering at 6 sets the counter to 7. The items then get SyntaxPosition 8, 9, 10
        ' and 11, while the counter stays 7, since only the local copy is incremented afterwards.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim CurrentSyntaxPosition_ = globalNextSyntaxPosition_

        ' Each item starts from InitializeMyCommandItem's return value rather than the fields set
        ' for the previous item.
        TempMyCommandItem = InitializeMyCommandItem
        CurrentIndex_ += 1
        CurrentSyntaxPosition_ += 1
        TempMyCommandItem.Index = CurrentIndex_
        TempMyCommandItem.DisplayName = "root key"
        TempMyCommandItem.GUID = "0003-000001"
        TempMyCommandItem.ForceTextValueColorToSwitchColor = True
        TempMyCommandItem.QuotingGroup = 1
        TempMyCommandItem.SharedValuesGroupIndex = 63
        TempMyCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        TempMyCommandItem.IsRequired = True
        TempMyCommandItem.AutoQuote = True
        ' This IncrementComboIndex(True, True) call runs before the entries and its result is
        ' discarded. Each later call's result is passed as the last argument of SetComboBoxData,
        ' so the calls are evaluated in the listed order.
        IncrementComboIndex(True, True)
        SetComboBoxData(TempMyCommandItem.ComboBoxItems, "HKLM", "hklm", IncrementComboIndex(False, False))
        SetComboBoxData(TempMyCommandItem.ComboBoxItems, "HKCU", "hkcu", IncrementComboIndex(False, False))
        SetComboBoxData(TempMyCommandItem.ComboBoxItems, "HKCR", "hkcr", IncrementComboIndex(False, False))
        SetComboBoxData(TempMyCommandItem.ComboBoxItems, "HKU", "hku", IncrementComboIndex(False, False))
        SetComboBoxData(TempMyCommandItem.ComboBoxItems, "HKCC", "hkcc", IncrementComboIndex(False, False))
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
        ' The braces hold 0003-000001, the GUID set on the root key item above.
        TempMyCommandItem.DependencyPolicies = "{0003-000001}^1~2"
        TempMyCommandItem.QuotingGroup = 1
        TempMyCommandItem.SharedValuesGroupIndex = 64
        TempMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        TempMyCommandItem.IsRequired = True
        TempMyCommandItem.AutoQuote = True
        TempMyCommandItem.ConcatenateTextValueToPrevText = True
        TempMyCommandItem.ConcatenateSwitchToPrevText = True
        TempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempMyCommandItem.SyntaxPosition = CurrentSyntaxPosition_
        ReDim Preserve TempMyCommandItemCollection.Item(CurrentIndex_)
        TempMyCommandItemCollection.Item(CurrentIndex_) = TempMyCommandItem


        TempMyCommandItem = InitializeMyCommandItem
        CurrentIndex_ += 1
        CurrentSyntaxPosition_ += 1
        TempMyCommandItem.Index = CurrentIndex_
        TempMyCommandItem.DisplayName = "file Name"
        TempMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        TempMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        TempMyCommandItem.IsRequired = True
        TempMyCommandItem.AutoQuote = True
        TempMyCommandItem.FileFilterString = "Hive files (*.hiv)|*.hiv"
        TempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempMyCommandItem.SyntaxPosition = CurrentSyntaxPosition_
        ReDim Preserve TempMyCommandItemCollection.Item(CurrentIndex_)
        TempMyCommandItemCollection.Item(CurrentIndex_) = TempMyCommandItem


        ' Help is declared plainly instead of coming from InitializeMyCommandItem, so only the
        ' fields set below are given values here.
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
        ' Count is last slot + 1 = 4.
        TempMyCommandItemCollection.Count = CurrentIndex_ + 1

        Return TempMyCommandItemCollection
    End Function
End Module
