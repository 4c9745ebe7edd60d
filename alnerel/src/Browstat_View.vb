''' <summary>
''' Builds the argument list for BrowStat's view command as a MyCommandItemCollection marked as the
''' end of a branch. It appends six items in order, each taking the next slot and the next syntax
''' position: a shared transport switch and a shared domain switch fetched from other modules, then
''' a required Server text box, a Flags combo box of 25 server types, a Domain option and a Help
''' item. The DependencyPolicies and ExclusiveList strings of the Server, Flags and Domain entries
''' contain one another's switch or display-name text as literals rather than indexes.
''' </summary>
Module BrowStat_View
Public Function InitializeBrowStatViewData() As MyCommandItemCollection
  Dim result As MyCommandItemCollection
  
  result.ExtractDataOfSelectedItemOnly = false
  result.IsEndOfBranch = true
  result.CurrentlySelectedItemIndex = -1
  
  Dim i As MyCommandItem
  
  Dim commandCount As Integer = -1
  
  ' Starts at 2 and is raised before each item, so the six items take positions 3 through 8 in the
  ' order of the blocks below; moving a block shifts every later position.
  Dim syntaxPos = 2
  
  commandCount +=1
  syntaxPos +=1
  Redim Preserve result.Item(commandCount)
  ' Index and SyntaxPosition are set after the shared item is placed in slot 0, so this
  ' collection's values replace any the shared initializer gave.
  result.Item(commandCount) = _Browstat_Transport_Shared_Switch.InitializeBrowstatTransportSharedSwitchData
  result.Item(commandCount).Index = commandCount
  result.Item(commandCount).SyntaxPosition = syntaxPos
      
  commandCount +=1
  syntaxPos +=1
  Redim Preserve result.Item(commandCount)
  result.Item(commandCount) = _Browstat_Domain_Shared_Switch.InitializeBrowstatDomainSharedSwitchData
  result.Item(commandCount).Index = commandCount
  result.Item(commandCount).SyntaxPosition = syntaxPos
  ' Both strings contain the Server item's switch text \\, so they must be edited together with
  ' that switch if it ever changes.
  result.Item(commandCount).DependencyPolicies = "\\^14~0"
  result.Item(commandCount).ExclusiveList = "\\-"
  
  ' Reassigning i from InitializeMyCommandItem before each block makes it start from that
  ' function's result instead of the previous item's fields.
  i = InitializeMyCommandItem
  commandCount +=1
  syntaxPos +=1
  i.Index = commandCount
  i.DisplayName = "Server"
  i.Switch = "\\"
  i.DependencyPolicies = "Domain^14~0"
  i.ExclusiveList = "-Domain-"
  i.InputControlType = InputControlTypeEnum.TextBox ' TextBox <server name>
  i.IsRequired = True
  i.ConcatenateTextValueToPrevText = true
  i.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
  i.SyntaxPosition = syntaxPos
  Redim Preserve result.Item(commandCount)
  result.Item(commandCount) = i
  
  i = InitializeMyCommandItem
  commandCount +=1
  syntaxPos +=1
  i.Index = commandCount
  i.DisplayName = "Flags"
  i.ExclusiveList = "/domain-"
  i.DependencyPolicies = "\\^14~24"
  i.InputControlType = InputControlTypeEnum.TextAndComboBox ' ComboBox
  ' ReDim to upper bound 24 makes 25 slots, 0 through 24, and Count is set separately to 25, so
  ' adding a server type means raising both numbers.
  ReDim i.ComboBoxItems.Item(24)
  i.ComboBoxItems.Count = 25
  i.ComboBoxItems.Item(0).DisplayName = "AFP Server"
  i.ComboBoxItems.Item(0).Switch = "afp"
  i.ComboBoxItems.Item(1).DisplayName = "Backup Browser"
  i.ComboBoxItems.Item(1).Switch = "bbr"
  i.ComboBoxItems.Item(2).DisplayName = "Backup Domain Controller"
  i.ComboBoxItems.Item(2).Switch = "bdc"
  i.ComboBoxItems.Item(3).DisplayName = "Distributed File System"
  i.ComboBoxItems.Item(3).Switch = "dfs"
  i.ComboBoxItems.Item(4).DisplayName = "Dial-in Server"
  i.ComboBoxItems.Item(4).Switch = "dl"
  i.ComboBoxItems.Item(5).DisplayName = "IBM DSS"
  i.ComboBoxItems.Item(5).Switch = "dce"
  i.ComboBoxItems.Item(6).DisplayName = "Member Server"
  i.ComboBoxItems.Item(6).Switch = "mbc"
  i.ComboBoxItems.Item(7).DisplayName = "MasterBrowser"
  i.ComboBoxItems.Item(7).Switch = "mbr"
  i.ComboBoxItems.Item(8).DisplayName = "MS Netware"
  i.ComboBoxItems.Item(8).Switch = "mfpn"
  i.ComboBoxItems.Item(9).DisplayName = "NT Cluster"
  i.ComboBoxItems.Item(9).Switch = "clus"
  i.ComboBoxItems.Item(10).DisplayName = "Novell"
  i.ComboBoxItems.Item(10).Switch = "nv"
  i.ComboBoxItems.Item(11).DisplayName = "OSF Server"
  i.ComboBoxItems.Item(11).Switch = "osf"
  i.ComboBoxItems.Item(12).DisplayName = "Potential Browser"
  i.ComboBoxItems.Item(12).Switch = "pbr"
  i.ComboBoxItems.Item(13).DisplayName = "Primary Domain Controller"
  i.ComboBoxItems.Item(13).Switch = "pdc"
  i.ComboBoxItems.Item(14).DisplayName = "Print Server"
  i.ComboBoxItems.Item(14).Switch = "pq"
  i.ComboBoxItems.Item(15).DisplayName = "Server"
  i.ComboBoxItems.Item(15).Switch = "s"
  i.ComboBoxItems.Item(16).DisplayName = "SQL Server"
  i.ComboBoxItems.Item(16).Switch = "sql"
  i.ComboBoxItems.Item(17).DisplayName = "Standard Server"
  i.ComboBoxItems.Item(17).Switch = "ss"
  i.ComboBoxItems.Item(18).DisplayName = "TimeSource"
  i.ComboBoxItems.Item(18).Switch = "ts"
  i.ComboBoxItems.Item(19).DisplayName = "VMS Server"
  i.ComboBoxItems.Item(19).Switch = "vms"
  i.ComboBoxItems.Item(20).DisplayName = "Windows95"
  i.ComboBoxItems.Item(20).Switch = "w95"
  i.ComboBoxItems.Item(21).DisplayName = "Workstation"
  i.ComboBoxItems.Item(21).Switch = "w"
  i.ComboBoxItems.Item(22).DisplayName = "Windows for Workgroups"
  i.ComboBoxItems.Item(22).Switch = "wfw"
  i.ComboBoxItems.Item(23).DisplayName = "Windows NT"
  i.ComboBoxItems.Item(23).Switch = "nt"
  i.ComboBoxItems.Item(24).DisplayName = "Xenix"
  i.ComboBoxItems.Item(24).Switch = "xn"
  i.ForceTextValueColorToSwitchColor = true
  i.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
  i.SyntaxPosition = syntaxPos
  Redim Preserve result.Item(commandCount)
  result.Item(commandCount) = i
  
  i = InitializeMyCommandItem
  commandCount +=1
  syntaxPos +=1
  i.Index = commandCount
  i.DisplayName = "Domain"
  i.Switch = "/domain"
  i.DependencyPolicies = "\\^14~24"
  i.ExclusiveList = "-Flags-"
  i.InputControlType = InputControlTypeEnum.TextAndCheckBox ' Label
  i.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
  i.SyntaxPosition = syntaxPos
  Redim Preserve result.Item(commandCount)
  result.Item(commandCount) = i
  
  ' Declared plainly instead of through InitializeMyCommandItem, so only the fields set below
  ' differ from the type's defaults; it lands at Index 5 and syntax position 8.
  Dim helpCommand As MyCommandItem
  commandCount +=1
  syntaxPos +=1
  helpCommand.Index = commandCount
  helpCommand.DisplayName = "Help"
  helpCommand.Switch = "/help"
  helpCommand.ExecuteOnDBLClick = True
  helpCommand.PermanentBgColor = globalHelpItemBackgroundColoR_
  helpCommand.IsHelpItem = True
  helpCommand.SyntaxPosition = syntaxPos
  Redim Preserve result.Item(commandCount)
  result.Item(commandCount) = helpCommand
  
  ' Six items were added, so commandCount ends at 5 and Count becomes 6.
  result.Count = commandCount+1
  Return result
End Function
End Module
