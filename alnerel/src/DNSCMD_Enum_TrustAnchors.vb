''' <summary>
''' Builds a four-item DNSCMD argument list that ends its branch: the shared server-name item, an
''' auto-quoted trust point name, a /v checkbox for showing RR data per anchor, and Help. After the
''' name, each item sits one syntax position later than the one before.
''' </summary>
Module DNSCMD_Enum_TrustAnchors
  Public Function InitializeDNSCMDEnumTrustAnchorsData() As MyCommandItemCollection
    Dim result As MyCommandItemCollection
  
    result.ExtractDataOfSelectedItemOnly = false
    result.IsEndOfBranch = true
    result.CurrentlySelectedItemIndex = -1
  
    Dim i As MyCommandItem
  
    Dim commandCount As Integer = -1
    
    Dim syntaxPos As Integer = 3
    
    commandCount +=1
    Redim Preserve result.Item(commandCount)
    ' Left with the Index 0 and syntax position 2 set by the shared initializer, which agree with
    ' this slot only because the item comes first.
    result.Item(commandCount) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData
    
    i = InitializeMyCommandItem
    commandCount +=1
    ' From 3 to 5, leaving no item at position 4; the checkbox then takes 6 and Help 7.
    syntaxPos +=2
    i.Index = commandCount
    i.DisplayName = "Trust point name"
    i.InputControlType = InputControlTypeEnum.TextBox ' TextBox <TrustPointName>
    i.AutoQuote = true
    i.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    i.SyntaxPosition = syntaxPos
    Redim Preserve result.Item(commandCount)
    result.Item(commandCount) = i
    
    i = InitializeMyCommandItem
    commandCount +=1
    syntaxPos +=1
    i.Index = commandCount
    i.DisplayName = "Display RRData for each trust anchor"
    i.Switch = "/v"
    i.InputControlType = InputControlTypeEnum.CheckBox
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
    helpCommand.PermanentBgColor = globalHelpItemBackgroundColoR_
    helpCommand.IsHelpItem = True
    helpCommand.SyntaxPosition = syntaxPos
    Redim Preserve result.Item(commandCount)
    result.Item(commandCount) = helpCommand
  
    result.Count = commandCount+1
    Return result
  End Function
End Module
