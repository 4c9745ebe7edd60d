''' <summary>
''' Builds the top-level menu for the BrowStat tool as a MyCommandItemCollection of eleven commands,
''' each with a display name, switch and description, appended one at a time to a growing array.
''' Most entries attach a sub-collection returned by a matching BrowStat_* module initializer, so
''' calling this function builds the whole command tree at once. Dump net and Help carry no
''' sub-collection, only the double-click flag. Every entry shares the same syntax position, and the
''' collection is flagged to extract data from the selected item only.
''' </summary>
Module BrowStat
''' <summary>
''' Fills result in place and returns it, calling every child module initializer again on each call
''' rather than reusing earlier results.
''' </summary>
Public Function InitializeBrowStatData() As MyCommandItemCollection
  Dim result As MyCommandItemCollection
  
  result.ExtractDataOfSelectedItemOnly = True
  result.CurrentlySelectedItemIndex = -1 ' none selected
  
  ' Starts at -1 so the first increment yields slot 0; after the last block it equals the highest
  ' index, which is why Count is set to commandCount + 1 (10 + 1 = 11 entries).
  Dim commandCount As Integer = -1
  
  ' Never incremented here, so all eleven entries sit at syntax position 2, unlike BrowStat_View,
  ' which raises it before each item it adds.
  Dim syntaxPos As Integer = 2
  
  commandCount +=1
  ' Redim Preserve grows the array by one while keeping earlier entries; each block repeats this
  ' grow-then-fill pattern and sets Index from the same counter, so an item's Index always equals
  ' its array slot.
  Redim Preserve result.Item(commandCount)
  result.Item(commandCount).DisplayName = "Dump net"
  result.Item(commandCount).Description = "Display the list of transports bound to browser"
  result.Item(commandCount).SyntaxPosition = syntaxPos
  result.Item(commandCount).Switch = "dumpnet"
  result.Item(commandCount).Index = commandCount
  result.Item(commandCount).ExecuteOnDBLClick = true
  
  commandCount +=1
  Redim Preserve result.Item(commandCount)
  result.Item(commandCount).DisplayName = "Elect"
  result.Item(commandCount).Description = "Force election on remote domain"
  result.Item(commandCount).SyntaxPosition = syntaxPos
  result.Item(commandCount).Switch = "elect"
  result.Item(commandCount).Index = commandCount
  ' The child collection is built right here, while this list is assembled, by calling its
  ' initializer.
  result.Item(commandCount).SubCommandsCollection = BrowStat_Elect.InitializeBrowStatElectData()

  commandCount +=1
  Redim Preserve result.Item(commandCount)
  result.Item(commandCount).DisplayName = "Get Bkup list"
  result.Item(commandCount).Description = "Get backup list for domain"
  result.Item(commandCount).SyntaxPosition = syntaxPos
  result.Item(commandCount).Switch = "getblist"
  result.Item(commandCount).Index = commandCount
  result.Item(commandCount).SubCommandsCollection = BrowStat_GetBList.InitializeBrowStatGetBListData()

  commandCount +=1
  Redim Preserve result.Item(commandCount)
  result.Item(commandCount).DisplayName = "Get master"
  result.Item(commandCount).Description = "Get remote master browser name (using NetBIOS)"
  result.Item(commandCount).SyntaxPosition = syntaxPos
  result.Item(commandCount).Switch = "getmaster"
  result.Item(commandCount).Index = commandCount
  result.Item(commandCount).SubCommandsCollection = BrowStat_GetMaster.InitializeBrowStatGetMasterData()

  commandCount +=1
  Redim Preserve result.Item(commandCount)
  result.Item(commandCount).DisplayName = "Get PDC"
  result.Item(commandCount).Description = "Get Primary Domain Controller (PDC) name (using NetBIOS)"
  result.Item(commandCount).SyntaxPosition = syntaxPos
  result.Item(commandCount).Switch = "getpdc"
  result.Item(commandCount).Index = commandCount
  result.Item(commandCount).SubCommandsCollection = BrowStat_GetMaster.InitializeBrowStatGetMasterData()
    
  commandCount +=1
  Redim Preserve result.Item(commandCount)
  result.Item(commandCount).DisplayName = "Help"
  result.Item(commandCount).SyntaxPosition = syntaxPos
  result.Item(commandCount).Switch = "help"
  result.Item(commandCount).Index = commandCount
  result.Item(commandCount).ExecuteOnDBLClick = True

  commandCount +=1
  Redim Preserve result.Item(commandCount)
  result.Item(commandCount).DisplayName = "List WFW"
  result.Item(commandCount).Description = "List Windows for Workgroups (WFW) servers that are actually running browser"
  result.Item(commandCount).SyntaxPosition = syntaxPos
  result.Item(commandCount).Switch = "listwfw"
  result.Item(commandCount).Index = commandCount
  result.Item(commandCount).SubCommandsCollection = BrowStat_ListWFW.InitializeBrowStatListWFWData()
  
  commandCount +=1
  Redim Preserve result.Item(commandCount)
  result.Item(commandCount).DisplayName = "Statistics"
  result.Item(commandCount).Description = "Dump browser statistics"
  result.Item(commandCount).SyntaxPosition = syntaxPos
  result.Item(commandCount).Switch = "stats"
  result.Item(commandCount).Index = commandCount
  result.Item(commandCount).ExecuteOnDBLClick = True
  result.Item(commandCount).SubCommandsCollection = BrowStat_Statistics.InitializeBrowStatStatisticsData()

  commandCount +=1
  Redim Preserve result.Item(commandCount)
  result.Item(commandCount).DisplayName = "Status"
  result.Item(commandCount).Description = "Display status about a domain"
  result.Item(commandCount).SyntaxPosition = syntaxPos
  result.Item(commandCount).Switch = "status"
  result.Item(commandCount).Index = commandCount
  result.Item(commandCount).ExecuteOnDBLClick = True
  result.Item(commandCount).SubCommandsCollection = BrowStat_Status.InitializeBrowStatStatusData()

  commandCount +=1
  Redim Preserve result.Item(commandCount)
  result.Item(commandCount).DisplayName = "Tickle"
  result.Item(commandCount).Description = "Force remote master to stop"
  result.Item(commandCount).SyntaxPosition = syntaxPos
  result.Item(commandCount).Switch = "tickle"
  result.Item(commandCount).Index = commandCount
  result.Item(commandCount).SubCommandsCollection = BrowStat_Tickle.InitializeBrowStatTickleData()

  commandCount +=1
  Redim Preserve result.Item(commandCount)
  result.Item(commandCount).DisplayName = "View"
  result.Item(commandCount).Description = "Remote NetServerEnum to a server or domain on transport"
  result.Item(commandCount).SyntaxPosition = syntaxPos
  result.Item(commandCount).Switch = "view"
  result.Item(commandCount).Index = commandCount
  result.Item(commandCount).SubCommandsCollection = BrowStat_View.InitializeBrowStatViewData()
  
  ' Count is written explicitly rather than read from the array, so it stays correct only while
  ' every block above increments commandCount exactly once.
  result.Count = commandCount+1
  Return result
End Function
End Module
