''' <summary>
''' Builds and returns a new parameter list for the ipv6 set compartment command, marked as a branch
''' end with no selection. Entries are added one at a time. First a slot counter starting at -1 and
''' a syntax position starting at 6 are both incremented, then the item is configured. After that,
''' the Item array is grown to the new index with ReDim Preserve and the item is stored there. Count
''' is set from the final index after the help entry is appended.
''' </summary>
Module IPv6_IPv6_Set_Compartment
  Public Function InitializeNetshInterfaceIPv6IPv6SetCompartmentData() As MyCommandItemCollection
    Dim cmdCollection_ As New MyCommandItemCollection
    With cmdCollection_
      .ExtractDataOfSelectedItemOnly = False
      .IsEndOfBranch = True
      .CurrentlySelectedItemIndex = - 1
      Dim iTM_ As New MyCommandItem
      ' Starting at -1 lets each block increment before use, so the first entry gets index 0.
      ' Likewise, syntaxPos_ yields 7 for the first entry.
      Dim iNDex_ As Integer = - 1
      Dim syntaxPos_ As Integer = 6
      ' Each argument entry starts from InitializeMyCommandItem(), so it carries that function's
      ' defaults before its own fields are set.
      iTM_ = InitializeMyCommandItem()
      With iTM_
        iNDex_ += 1 : syntaxPos_ += 1
        .DisplayName = "Compartment ID"
        .Switch= "compartment="
        .Index = iNDex_
        .InputControlType= InputControlTypeEnum.TextBox
        .IsRequired= True
        .ConcatenateTextValueToPrevText= True
        .AutoQuote= True
        .SyntaxPosition = syntaxPos_
        .PermanentBgColor= globalItemGroup_1_BackgroundColoR_
      End With
      ' ReDim Preserve raises the array's upper bound to iNDex_ and keeps the earlier entries. At
      ' index 0 this creates a one-element array.
      ReDim Preserve .Item(iNDex_)
      .Item(iNDex_) = iTM_
      iTM_ = InitializeMyCommandItem()
      With iTM_
        iNDex_ += 1 : syntaxPos_ += 1
        .DisplayName = "Default Hop Limit"
        .Switch= "defaultcurhoplimit="
        .Index = iNDex_
        .InputControlType= InputControlTypeEnum.TextBox
        .ConcatenateTextValueToPrevText= True
        .AutoQuote= True
        .SyntaxPosition = syntaxPos_
        .PermanentBgColor= globalItemGroup_1_BackgroundColoR_
      End With
      ReDim Preserve .Item(iNDex_)
      .Item(iNDex_) = iTM_
      iTM_ = InitializeMyCommandItem()
      With iTM_
        iNDex_ += 1 : syntaxPos_ += 1
        .Index = iNDex_
        .DisplayName = "Store"
        .Switch= "store="
        .InputControlType= InputControlTypeEnum.TextAndComboBox
        ' The array bound of 1 and Count of 2 allow two presets. The four
        ' IncrementComboIndex-indexed writes must resolve to slots 0, 0, 1, 1 so that each label
        ' pairs with its switch.
        .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        .ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Setting will disappear on next boot"
        .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
        .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Setting will be persistent "
        .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"
        .ConcatenateTextValueToPrevText= True
        .PermanentBgColor= globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = syntaxPos_
      End With
      ReDim Preserve .Item(iNDex_)
      .Item(iNDex_) = iTM_
      ' The help entry is created with New instead of InitializeMyCommandItem(), so it does not
      ' receive that function's defaults.
      Dim ihelpitm As New MyCommandItem
      With ihelpitm
        iNDex_ += 1 : syntaxPos_ += 1
        .Index = iNDex_
        .DisplayName = "Help"
        .Switch= "?"
        .ExecuteOnDBLClick = True
        .PermanentBgColor= globalHelpItemBackgroundColoR_
        .IsHelpItem= True
        .SyntaxPosition = syntaxPos_
      End With
      ReDim Preserve .Item(iNDex_)
      .Item(iNDex_) = ihelpitm
      ' Four entries were added, so iNDex_ ends at 3 and Count becomes 4, matching the array
      ' length.
      .Count = iNDex_ + 1
      Return cmdCollection_
    End With
  End Function
End Module
