''' <summary>
''' Builds the leaf parameter list for reg's save operation: a remote machine entry not marked
''' required, a required root key and subkey, a required hive file chosen through a file-save
''' dialog, an overwrite checkbox, and Help. It follows the same pattern as Reg_Restore: the shared
''' globalNextSyntaxPosition_ is advanced by one, the six items are numbered from a local copy, and
''' each item is appended with ReDim Preserve. The root key's GUID and two of its combo values are
''' referenced from the remote machine and subkey dependency policies, so those strings must stay in
''' step.
''' </summary>
Module Reg_Save
    Public Function InitializeRegSaveData() As MyCommandItemCollection
        Dim TempMyCommandItemCollection As New MyCommandItemCollection
        TempMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        TempMyCommandItemCollection.IsEndOfBranch = True
        TempMyCommandItemCollection.CurrentlySelectedItemIndex = -1

        Dim TempMyCommandItem As New MyCommandItem
        Dim CurrentIndex_ As Int32 = -1

        ' Entering with the counter at G leaves it at G + 1; the six items get SyntaxPosition G +
        ' 2 through G + 7.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim CurrentSyntaxPosition_ = globalNextSyntaxPosition_

        ' Each item starts from InitializeMyCommandItem's return value rather than the previous
        ' item's settings.
        TempMyCommandItem = InitializeMyCommandItem
        CurrentIndex_ += 1
        CurrentSyntaxPosition_ += 1
        TempMyCommandItem.Index = CurrentIndex_
        TempMyCommandItem.DisplayName = "remote machine"
        TempMyCommandItem.Switch = "\\"
        ' Two comma-separated policies, each pairing a root key combo value (hklm, hku, both
        ' listed below) with the root key's GUID. HKCU, HKCR and HKCC are not named, and renaming
        ' either value or the GUID must be mirrored here.
        TempMyCommandItem.DependencyPolicies = "hklm{0003-000001}^1~2,hku{0003-000001}^1~2"
        TempMyCommandItem.SharedValuesGroupIndex = 62
        TempMyCommandItem.QuotingGroup = 1
        ' The text value gets a trailing \ after it, in addition to the \\ switch before it.
        TempMyCommandItem.TextValueAppendage = "\"
        TempMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        TempMyCommandItem.AppendToNextText = True
        TempMyCommandItem.AutoQuote = True
        TempMyCommandItem.ConcatenateTextValueToPrevText = True
        ' Group 3 background sets this entry apart from the group 1 colour used by the other
        ' parameters.
        TempMyCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        TempMyCommandItem.SyntaxPosition = CurrentSyntaxPosition_
        ReDim Preserve TempMyCommandItemCollection.Item(CurrentIndex_)
        TempMyCommandItemCollection.Item(CurrentIndex_) = TempMyCommandItem


        TempMyCommandItem = InitializeMyCommandItem
        CurrentIndex_ += 1
        CurrentSyntaxPosition_ += 1
        TempMyCommandItem.Index = CurrentIndex_
        TempMyCommandItem.DisplayName = "root key"
        TempMyCommandItem.GUID = "0003-000001"
        TempMyCommandItem.ForceTextValueColorToSwitchColor = True
        TempMyCommandItem.QuotingGroup = 1
        ' Indices 62, 63 and 64 are used by this list; Reg_Restore uses the same 63 and 64 for its
        ' root key and subkey, and Reg_Unload sets none.
        TempMyCommandItem.SharedValuesGroupIndex = 63
        TempMyCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        TempMyCommandItem.IsRequired = True
        TempMyCommandItem.AutoQuote = True
        ' The counter call with both arguments True comes first and its result is unused; the five
        ' following calls supply the last argument for HKLM, HKCU, HKCR, HKU and HKCC in that
        ' order.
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
        ' Points at the GUID set on the root key item above, like the subkey in Reg_Restore.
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
        ' FileSave here where Reg_Restore uses FileOpen; both use the .NET dialog filter form
        ' description|pattern, limited to *.hiv.
        TempMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        TempMyCommandItem.IsRequired = True
        TempMyCommandItem.AutoQuote = True
        TempMyCommandItem.FileFilterString = "Hive files (*.hiv)|*.hiv"
        TempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempMyCommandItem.SyntaxPosition = CurrentSyntaxPosition_
        ReDim Preserve TempMyCommandItemCollection.Item(CurrentIndex_)
        TempMyCommandItemCollection.Item(CurrentIndex_) = TempMyCommandItem


        TempMyCommandItem = InitializeMyCommandItem
        CurrentIndex_ += 1
        CurrentSyntaxPosition_ += 1
        TempMyCommandItem.Index = CurrentIndex_
        TempMyCommandItem.DisplayName = "overwrite existing file without prompting"
        TempMyCommandItem.Switch = "/y"
        TempMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        TempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempMyCommandItem.SyntaxPosition = CurrentSyntaxPosition_
        ReDim Preserve TempMyCommandItemCollection.Item(CurrentIndex_)
        TempMyCommandItemCollection.Item(CurrentIndex_) = TempMyCommandItem


        ' Declared plainly, not from InitializeMyCommandItem, so only the fields set below are
        ' given values here.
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
        ' Count is last slot + 1 = 6.
        TempMyCommandItemCollection.Count = CurrentIndex_ + 1

        Return TempMyCommandItemCollection
    End Function
End Module
