''' <summary>
''' Builds the parameter list for a profile-path command as a fresh MyCommandItemCollection and
''' returns it. The list holds an operation combo box, an exclusive domain/local pair, a profile
''' path, copy-from and copy-to user boxes, a user name with a user browser, and a help item. Each
''' entry is created, filled, appended by growing the Item array, and numbered with an Index and a
''' SyntaxPosition. It shares state through globalNextSyntaxPosition_ and the combo counter behind
''' IncrementComboIndex, so call order across such builders matters.
''' </summary>
Module TSProfile
 Function InitializeTSProfileData() As MyCommandItemCollection
  Dim myMainCommandCollection As New MyCommandItemCollection
  myMainCommandCollection.ExtractDataOfSelectedItemOnly = False
  myMainCommandCollection.IsEndOfBranch = True
  ' -1 lies below every valid Index, since Index values here start at 0.
  myMainCommandCollection.CurrentlySelectedItemIndex = -1

  Dim newItem As New MyCommandItem
  Dim lastItemIndex As Int32 = -1
  Dim currentPosition As Int32
  '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
  globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
  currentPosition = globalNextSyntaxPosition_
  '=====================================================
  '-- Update profile path information
  newItem = Functions.InitializeMyCommandItem()
  ' Both counters are pre-incremented, so the first item gets Index 0 and a position one past the
  ' shared counter.
  lastItemIndex = lastItemIndex + 1
  currentPosition = currentPosition + 1
  newItem.Index = lastItemIndex
  newItem.DisplayName = "operation"
  newItem.InputControlType = InputControlTypeEnum.ComboBox
  newItem.IsRequired = True
  newItem.ForceTextValueColorToSwitchColor = True
  ' The first call passes True, True and its result is discarded. Each entry then passes False,
  ' False and uses the returned value as that entry's combo index.
  IncrementComboIndex(True, True)
  ' The third argument of each entry ("/update", "/copy", "/q") is the text that later
  ' DependencyPolicies strings refer to, so renaming one means updating those references too.
  SetComboBoxData(newItem.ComboBoxItems, "Update profile path information", "/update", IncrementComboIndex(False, False))
  SetComboBoxData(newItem.ComboBoxItems, "Copy user configuration information from one user to another", "/copy", IncrementComboIndex(False, False))
  SetComboBoxData(newItem.ComboBoxItems, "Display the current profile path of a user", "/q", IncrementComboIndex(False, False))
  newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
  newItem.SyntaxPosition = currentPosition
  ' ReDim Preserve must come before the store, because it grows the array by one slot while
  ' keeping the earlier items. Without it, the assignment would index past the end.
  ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
  myMainCommandCollection.Item(lastItemIndex) = newItem
  '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
  newItem = Functions.InitializeMyCommandItem()
  lastItemIndex = lastItemIndex + 1
  currentPosition = currentPosition + 1
  newItem.Index = lastItemIndex
  newItem.DisplayName = "Domain Name"
  newItem.Switch = "/domain:"
  ' The domain and local items name each other's switch in both DependencyPolicies and
  ' ExclusiveList. A change to either switch string must be mirrored in the other item.
  newItem.DependencyPolicies = "/local^14~0"
  newItem.ExclusiveList = "/local-"
  newItem.InputControlType = InputControlTypeEnum.TextBox
  newItem.IsRequired = True
  newItem.AutoQuote = True
  ' This flag is set on the two items whose switch ends with a colon, /domain: and /profile:.
  newItem.ConcatenateTextValueToPrevText = True
  newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
  newItem.SyntaxPosition = currentPosition
  ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
  myMainCommandCollection.Item(lastItemIndex) = newItem
  '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
   'exclusive LOCAL option
  newItem = Functions.InitializeMyCommandItem()
  lastItemIndex = lastItemIndex + 1
  currentPosition = currentPosition + 1
  newItem.Index = lastItemIndex
  newItem.DisplayName = "operate only on local user accounts"
  newItem.Switch = "/local"
  newItem.DependencyPolicies = "/domain:^14~0"
  newItem.ExclusiveList = "/domain:-"
  newItem.InputControlType = InputControlTypeEnum.CheckBox
  newItem.IsRequired = True
  newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
  newItem.SyntaxPosition = currentPosition
  ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
  myMainCommandCollection.Item(lastItemIndex) = newItem
  '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
  newItem = Functions.InitializeMyCommandItem()
  lastItemIndex = lastItemIndex + 1
  currentPosition = currentPosition + 1
  newItem.Index = lastItemIndex
  newItem.DisplayName = "profile Path"
  newItem.Switch = "/profile:"
  ' This item references two operation values, /update and /copy, while the copy-user items below
  ' reference only /copy.
  newItem.DependencyPolicies = "/update^13~24,/copy^14~24"
  newItem.InputControlType = InputControlTypeEnum.TextBox
  newItem.AutoQuote = True
  newItem.ConcatenateTextValueToPrevText = True
  newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
  newItem.SyntaxPosition = currentPosition
  ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
  myMainCommandCollection.Item(lastItemIndex) = newItem
  '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
  newItem = Functions.InitializeMyCommandItem()
  lastItemIndex = lastItemIndex + 1
  currentPosition = currentPosition + 1
  newItem.Index = lastItemIndex
  newItem.DisplayName = "copy configuration from User"
  ' This item and the next have no Switch, unlike the items above.
  newItem.DependencyPolicies = "/copy^13~24"
  newItem.InputControlType = InputControlTypeEnum.TextBox
  newItem.AutoQuote = True
  newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
  newItem.SyntaxPosition = currentPosition
  ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
  myMainCommandCollection.Item(lastItemIndex) = newItem
  '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
  newItem = Functions.InitializeMyCommandItem()
  lastItemIndex = lastItemIndex + 1
  currentPosition = currentPosition + 1
  newItem.Index = lastItemIndex
  newItem.DisplayName = "copy configuration to User"
  newItem.DependencyPolicies = "/copy^13~24"
  newItem.InputControlType = InputControlTypeEnum.TextBox
  newItem.AutoQuote = True
  newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
  newItem.SyntaxPosition = currentPosition
  ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
  myMainCommandCollection.Item(lastItemIndex) = newItem
  '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
  newItem = Functions.InitializeMyCommandItem()
  lastItemIndex = lastItemIndex + 1
  currentPosition = currentPosition + 1
  newItem.Index = lastItemIndex
  newItem.DisplayName = "User Name"
  ' The user name references /update and /q, but not /copy.
  newItem.DependencyPolicies = "/update^13~24,/q^13~24"
  newItem.InputControlType = InputControlTypeEnum.TextBox
  ' The browse dialog type is set only on this item in the list.
  newItem.BrowseDialogType = Declarations.BrowseDialogTypeStruct.Users
  newItem.AutoQuote = True
  newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
  newItem.SyntaxPosition = currentPosition
  ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
  myMainCommandCollection.Item(lastItemIndex) = newItem
  '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
   Dim helpItem As New MyCommandItem
  lastItemIndex = lastItemIndex + 1
  currentPosition = currentPosition + 1
  helpItem.Index = lastItemIndex
  helpItem.DisplayName = "Help"
  helpItem.Switch = "/?"
  helpItem.ExecuteOnDBLClick = True
  helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
  helpItem.IsHelpItem = True
  helpItem.SyntaxPosition = currentPosition
  ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
  myMainCommandCollection.Item(lastItemIndex) = helpItem
  '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
  myMainCommandCollection.Count = lastItemIndex + 1
  Return myMainCommandCollection
 End Function
End Module
