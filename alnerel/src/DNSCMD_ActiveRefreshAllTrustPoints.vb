''' <summary>
''' Builds the argument list for a DNSCMD trust-point refresh command: the shared server-name item
''' in slot 0, then Help at Index 1, giving a two-item collection that ends its branch.
''' </summary>
Module DNSCMD_ActiveRefreshAllTrustPoints
  Public Function InitializeDNSCMDActiveRefreshAllTrustPointsData() As MyCommandItemCollection
    Dim result As MyCommandItemCollection
  
    result.ExtractDataOfSelectedItemOnly = false
    result.IsEndOfBranch = true
    result.CurrentlySelectedItemIndex = -1
  
    Dim i As MyCommandItem
  
    Dim commandCount As Integer = -1
    
    Dim syntaxPos As Integer = 3
      
    commandCount +=1
    Redim Preserve result.Item(commandCount)
    result.Item(commandCount) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData
      
    Dim helpCommand As MyCommandItem
    commandCount +=1
    ' Jumps by two, so Help sits at syntax position 5 while the shared server item keeps the
    ' position 2 set by its own initializer.
    syntaxPos +=2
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
