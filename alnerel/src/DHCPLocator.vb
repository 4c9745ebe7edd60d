''' <summary>
''' Builds the argument list for a DHCP locator command as a MyCommandItemCollection that ends its
''' branch, adding six items in order with one slot and one syntax position each. A checkbox and two
''' text boxes with switches come first, then two text boxes with no switch for the machine address
''' and the server list, then Help.
''' </summary>
Module DHCPLocator
Public Function InitializeDHCPLocatorData() As MyCommandItemCollection
  Dim result As MyCommandItemCollection
  
  result.ExtractDataOfSelectedItemOnly = false
  result.IsEndOfBranch = true
  result.CurrentlySelectedItemIndex = -1
  
  Dim i As MyCommandItem
  
  Dim commandCount As Integer = -1
  
  ' Raised before each item, so the items take syntax positions 3 to 8 and the Help item ends at 8
  ' with Index 5.
  Dim syntaxPos = 2
  
  i = InitializeMyCommandItem
  commandCount +=1
  syntaxPos +=1
  i.Index = commandCount
  i.DisplayName = "Suppress Display Of Detected Packets"
  i.Switch = "-p"
  i.InputControlType = InputControlTypeEnum.CheckBox ' checkbox
  i.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
  i.SyntaxPosition = syntaxPos
  Redim Preserve result.Item(commandCount)
  result.Item(commandCount) = i
  
  i = InitializeMyCommandItem
  commandCount +=1
  syntaxPos +=1
  i.Index = commandCount
  i.DisplayName = "List Of Alert Names"
  ' The switch ends in a colon and the item is flagged to concatenate its text to the previous
  ' text, the same pairing used for -i: below.
  i.Switch = "-a:"
  i.InputControlType = InputControlTypeEnum.TextBox ' MyTextBox
  i.ConcatenateTextValueToPrevText = true
  i.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
  i.SyntaxPosition = syntaxPos
  Redim Preserve result.Item(commandCount)
  result.Item(commandCount) = i
  
  i = InitializeMyCommandItem
  commandCount +=1
  syntaxPos +=1
  i.Index = commandCount
  i.DisplayName = "Alert Interval"
  i.Switch = "-i:"
  i.InputControlType = InputControlTypeEnum.TextBox ' MyTextBox
  i.ConcatenateTextValueToPrevText = true
  i.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
  i.SyntaxPosition = syntaxPos
  Redim Preserve result.Item(commandCount)
  result.Item(commandCount) = i

  i = InitializeMyCommandItem
  commandCount +=1
  syntaxPos +=1
  i.Index = commandCount
  ' Has no Switch and is the only item here marked IsRequired; Valid DHCP Server List after it
  ' also has no switch but stays optional.
  i.DisplayName = "Machine IP Address"
  i.InputControlType = InputControlTypeEnum.TextBox ' MyTextBox
  i.IsRequired = True
  i.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
  i.SyntaxPosition = syntaxPos
  Redim Preserve result.Item(commandCount)
  result.Item(commandCount) = i
  
  i = InitializeMyCommandItem
  commandCount +=1
  syntaxPos +=1
  i.Index = commandCount
  i.DisplayName = "Valid DHCP Server List"
  i.InputControlType = InputControlTypeEnum.TextBox ' MyTextBox
  i.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
  i.SyntaxPosition = syntaxPos
  Redim Preserve result.Item(commandCount)
  result.Item(commandCount) = i
  
  Dim helpCommand As MyCommandItem
  commandCount +=1
  syntaxPos +=1
  helpCommand.Index = commandCount
  helpCommand.DisplayName = "Help"
  helpCommand.Switch = "/?"
  helpCommand.ExecuteOnDBLClick = True
  helpCommand.PermanentBgColor = globalHelpItemBackgroundColoR_
  helpCommand.IsHelpItem = True
  helpCommand.SyntaxPosition = syntaxPos
  Redim Preserve result.Item(commandCount)
  result.Item(commandCount) = helpCommand
  
  result.Count = commandCount+1
  Return result
End Function
End Module
