''' <summary>
''' Produces the option list shown under the Tscon root: a required bare session value, then /dest:
''' and /password: values each joined onto their switch, a /v checkbox and a Help item, in that
''' order. Each item takes its Index from lastItemIndex and its SyntaxPosition from currentPosition,
''' and both advance once per item. The function raises globalNextSyntaxPosition_ by one and leaves
''' it raised, so the caller must reset it before building the next list.
''' </summary>
Module TSConnect
 ''' <summary>
 ''' Builds the Tscon options in this order: a session, a destination session, a password, a verbose
 ''' flag and Help.
 ''' </summary>
 Function InitializeTSConnectData() As MyCommandItemCollection
  Dim myMainCommandCollection As New MyCommandItemCollection
  ' False here, while the root menu sets it True.
  myMainCommandCollection.ExtractDataOfSelectedItemOnly = False
  ' None of the items added below gets a SubCommandsCollection, which fits marking this list as a
  ' branch end.
  myMainCommandCollection.IsEndOfBranch = True
  myMainCommandCollection.CurrentlySelectedItemIndex = -1

  Dim newItem As New MyCommandItem
  ' Starting at -1 makes the first increment give index 0. The same counter sizes the array and,
  ' at the end, Count.
  Dim lastItemIndex As Int32 = -1
  Dim currentPosition As Int32
  '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
  globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
  ' From here on only the local copy advances, so the global counter stays one above its entry
  ' value however many options follow.
  currentPosition = globalNextSyntaxPosition_
  '=====================================================
  newItem = Functions.InitializeMyCommandItem()
  lastItemIndex = lastItemIndex + 1
  ' Each item increments before use, so options start two above the counter's entry value.
  ' Entering at 5 gives session 7, /dest: 8, /password: 9, /v 10 and Help 11.
  currentPosition = currentPosition + 1
  newItem.Index = lastItemIndex
  ' No Switch, so the bare value is the session argument. It is the only required option in this
  ' list.
  newItem.DisplayName = "Session ID/Session Name"
  newItem.InputControlType = InputControlTypeEnum.TextBox
  newItem.IsRequired = True
  newItem.AutoQuote = True
  newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
  newItem.SyntaxPosition = currentPosition
  ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
  myMainCommandCollection.Item(lastItemIndex) = newItem
  '---------------------------------
  newItem = Functions.InitializeMyCommandItem()
  lastItemIndex = lastItemIndex + 1
  currentPosition = currentPosition + 1
  newItem.Index = lastItemIndex
  newItem.DisplayName = "name of the current session"
  ' The switch ends in a colon and the value is flagged to be joined onto it, giving one token
  ' such as /dest:name.
  newItem.Switch = "/dest:"
  newItem.InputControlType = InputControlTypeEnum.TextBox
  newItem.AutoQuote = True
  newItem.ConcatenateTextValueToPrevText = True
  newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
  newItem.SyntaxPosition = currentPosition
  ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
  myMainCommandCollection.Item(lastItemIndex) = newItem
   '---------------------------------
  newItem = Functions.InitializeMyCommandItem()
  lastItemIndex = lastItemIndex + 1
  currentPosition = currentPosition + 1
  newItem.Index = lastItemIndex
  newItem.DisplayName = "password of user owning the session to connect to"
  newItem.Switch = "/password:"
  newItem.InputControlType = InputControlTypeEnum.TextBox
  newItem.IsPassword = True
  newItem.AutoQuote = True
  newItem.ConcatenateTextValueToPrevText = True
  newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
  newItem.SyntaxPosition = currentPosition
  ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
  myMainCommandCollection.Item(lastItemIndex) = newItem
    '---------------------------------
   newItem = Functions.InitializeMyCommandItem()
  lastItemIndex = lastItemIndex + 1
  currentPosition = currentPosition + 1
  newItem.Index = lastItemIndex
  newItem.DisplayName = "Display information about actions being performed"
  newItem.Switch = "/v"
  ' A checkbox, and unlike the text items above it sets neither AutoQuote nor
  ' ConcatenateTextValueToPrevText.
  newItem.InputControlType = InputControlTypeEnum.CheckBox
  newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
  newItem.SyntaxPosition = currentPosition
  ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
  myMainCommandCollection.Item(lastItemIndex) = newItem
 '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
  Dim helpItem As New MyCommandItem
  ' helpItem was created with New rather than InitializeMyCommandItem and gets no
  ' InputControlType. IsHelpItem and its own background colour set it apart.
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
  ' Five items end at index 4, so Count was set to 5.
  Return myMainCommandCollection
 End Function
End Module
