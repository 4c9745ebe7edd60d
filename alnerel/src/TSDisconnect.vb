''' <summary>
''' Produces the option list shown under the Tsdiscon root: an optional bare session value, a
''' /server: value joined onto its switch, a /v checkbox and a Help item. Index and SyntaxPosition
''' both advance once per item, exactly as in the Tscon list. globalNextSyntaxPosition_ is raised by
''' one and left raised for the caller to reset.
''' </summary>
Module TSDisconnect
 ''' <summary>
 ''' Builds the Tsdiscon options with the same numbering scheme as the Tscon list. A server option
 ''' takes the place of the destination and the password.
 ''' </summary>
 Function InitializeTSDisconnectData() As MyCommandItemCollection
  Dim myMainCommandCollection As New MyCommandItemCollection
  myMainCommandCollection.ExtractDataOfSelectedItemOnly = False
  ' Marked as a branch end, and none of the items below gets a SubCommandsCollection.
  myMainCommandCollection.IsEndOfBranch = True
  myMainCommandCollection.CurrentlySelectedItemIndex = -1

  Dim newItem As New MyCommandItem
  Dim lastItemIndex As Int32 = -1
  Dim currentPosition As Int32
  '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
  globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
  ' If the counter enters at 5, it becomes 6 and the four items take positions 7 to 10.
  currentPosition = globalNextSyntaxPosition_
  '=====================================================
  newItem = Functions.InitializeMyCommandItem()
  lastItemIndex = lastItemIndex + 1
  currentPosition = currentPosition + 1
  newItem.Index = lastItemIndex
  ' Unlike the Tscon list, the session value is not required here.
  newItem.DisplayName = "Session ID/Session Name"
  newItem.InputControlType = InputControlTypeEnum.TextBox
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
  newItem.DisplayName = "terminal server"
  ' The value is joined onto the colon-ended switch, as in /server:name.
  newItem.Switch = "/server:"
  newItem.InputControlType = InputControlTypeEnum.TextBox
  newItem.AutoQuote = True
  ' This flag is set together with the colon-ended switch. The bare session item above has neither
  ' a switch nor this flag.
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
  ' The checkbox carries no AutoQuote, unlike the two text items above it.
  newItem.InputControlType = InputControlTypeEnum.CheckBox
  newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
  newItem.SyntaxPosition = currentPosition
  ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
  myMainCommandCollection.Item(lastItemIndex) = newItem
 '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
  Dim helpItem As New MyCommandItem
  ' As in the Tscon list, the help item comes from New rather than InitializeMyCommandItem and has
  ' no InputControlType.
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
  ' Four items end at index 3, giving Count 4.
  Return myMainCommandCollection
 End Function
End Module
