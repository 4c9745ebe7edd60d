Module Winpop
''' <summary>
''' Top-level Winpop menu (the POP3 service command-line tool). Every entry is one subcommand at
''' position 2; the option lists of the subcommands start at position 3. Unlock takes the same
''' domain-or-mailbox argument as Lock, and Stat the same optional domain as List, so they reuse
''' those lists.
''' </summary>
Public Function InitializeWinpopData() As MyCommandItemCollection
  Dim result As MyCommandItemCollection

  result.ExtractDataOfSelectedItemOnly = True
  result.CurrentlySelectedItemIndex = -1 ' none selected

  Dim commandCount As Integer = -1

  Dim syntaxPos As Integer = 2

  commandCount += 1
  ReDim Preserve result.Item(commandCount)
  result.Item(commandCount).DisplayName = "Add"
  result.Item(commandCount).Description = "Add a domain or a mailbox"
  result.Item(commandCount).SyntaxPosition = syntaxPos
  result.Item(commandCount).Switch = "add"
  result.Item(commandCount).Index = commandCount
  result.Item(commandCount).SubCommandsCollection = Winpop_Add.InitializeWinpopAddData()

  commandCount += 1
  ReDim Preserve result.Item(commandCount)
  result.Item(commandCount).DisplayName = "Change password"
  result.Item(commandCount).Description = "Change the password of a mailbox"
  result.Item(commandCount).SyntaxPosition = syntaxPos
  result.Item(commandCount).Switch = "changepwd"
  result.Item(commandCount).Index = commandCount
  result.Item(commandCount).SubCommandsCollection = Winpop_ChangePwd.InitializeWinpopChangePwdData()

  commandCount += 1
  ReDim Preserve result.Item(commandCount)
  result.Item(commandCount).DisplayName = "Create quota file"
  result.Item(commandCount).Description = "Create the quota file of a mailbox"
  result.Item(commandCount).SyntaxPosition = syntaxPos
  result.Item(commandCount).Switch = "createquotafile"
  result.Item(commandCount).Index = commandCount
  result.Item(commandCount).SubCommandsCollection = Winpop_CreateQuotaFile.InitializeWinpopCreateQuotaFileData()

  commandCount += 1
  ReDim Preserve result.Item(commandCount)
  result.Item(commandCount).DisplayName = "Delete"
  result.Item(commandCount).Description = "Delete a domain or a mailbox"
  result.Item(commandCount).SyntaxPosition = syntaxPos
  result.Item(commandCount).Switch = "delete"
  result.Item(commandCount).Index = commandCount
  result.Item(commandCount).SubCommandsCollection = Winpop_Delete.InitializeWinpopDeleteData()

  commandCount += 1
  ReDim Preserve result.Item(commandCount)
  result.Item(commandCount).DisplayName = "Get"
  result.Item(commandCount).Description = "Display a property of the service"
  result.Item(commandCount).SyntaxPosition = syntaxPos
  result.Item(commandCount).Switch = "get"
  result.Item(commandCount).Index = commandCount
  result.Item(commandCount).SubCommandsCollection = Winpop_Get.InitializeWinpopGetData()

  ' Help has no sub-collection; it runs on double click.
  commandCount += 1
  ReDim Preserve result.Item(commandCount)
  result.Item(commandCount).DisplayName = "Help"
  result.Item(commandCount).SyntaxPosition = syntaxPos
  result.Item(commandCount).Switch = "/?"
  result.Item(commandCount).Index = commandCount
  result.Item(commandCount).ExecuteOnDBLClick = True
  result.Item(commandCount).IsHelpItem = True
  result.Item(commandCount).PermanentBgColor = globalHelpItemBackgroundColoR_

  commandCount += 1
  ReDim Preserve result.Item(commandCount)
  result.Item(commandCount).DisplayName = "Init"
  result.Item(commandCount).Description = "Register the POP3 service with the mail store"
  result.Item(commandCount).SyntaxPosition = syntaxPos
  result.Item(commandCount).Switch = "init"
  result.Item(commandCount).Index = commandCount
  result.Item(commandCount).ExecuteOnDBLClick = True

  commandCount += 1
  ReDim Preserve result.Item(commandCount)
  result.Item(commandCount).DisplayName = "List"
  result.Item(commandCount).Description = "List the domains, or the mailboxes of a domain"
  result.Item(commandCount).SyntaxPosition = syntaxPos
  result.Item(commandCount).Switch = "list"
  result.Item(commandCount).Index = commandCount
  result.Item(commandCount).ExecuteOnDBLClick = True
  result.Item(commandCount).SubCommandsCollection = Winpop_List.InitializeWinpopListData()

  commandCount += 1
  ReDim Preserve result.Item(commandCount)
  result.Item(commandCount).DisplayName = "Lock"
  result.Item(commandCount).Description = "Lock a domain or a mailbox"
  result.Item(commandCount).SyntaxPosition = syntaxPos
  result.Item(commandCount).Switch = "lock"
  result.Item(commandCount).Index = commandCount
  result.Item(commandCount).SubCommandsCollection = Winpop_Lock.InitializeWinpopLockData()

  commandCount += 1
  ReDim Preserve result.Item(commandCount)
  result.Item(commandCount).DisplayName = "Migrate to AD"
  result.Item(commandCount).Description = "Move a mailbox account to Active Directory"
  result.Item(commandCount).SyntaxPosition = syntaxPos
  result.Item(commandCount).Switch = "migratetoad"
  result.Item(commandCount).Index = commandCount
  result.Item(commandCount).SubCommandsCollection = Winpop_MigrateToAD.InitializeWinpopMigrateToADData()

  commandCount += 1
  ReDim Preserve result.Item(commandCount)
  result.Item(commandCount).DisplayName = "Set"
  result.Item(commandCount).Description = "Set a property of the service"
  result.Item(commandCount).SyntaxPosition = syntaxPos
  result.Item(commandCount).Switch = "set"
  result.Item(commandCount).Index = commandCount
  result.Item(commandCount).SubCommandsCollection = Winpop_Set.InitializeWinpopSetData()

  commandCount += 1
  ReDim Preserve result.Item(commandCount)
  result.Item(commandCount).DisplayName = "Statistics"
  result.Item(commandCount).Description = "Display the statistics of all domains, or of one domain"
  result.Item(commandCount).SyntaxPosition = syntaxPos
  result.Item(commandCount).Switch = "stat"
  result.Item(commandCount).Index = commandCount
  result.Item(commandCount).ExecuteOnDBLClick = True
  result.Item(commandCount).SubCommandsCollection = Winpop_List.InitializeWinpopListData()

  commandCount += 1
  ReDim Preserve result.Item(commandCount)
  result.Item(commandCount).DisplayName = "Unlock"
  result.Item(commandCount).Description = "Unlock a domain or a mailbox"
  result.Item(commandCount).SyntaxPosition = syntaxPos
  result.Item(commandCount).Switch = "unlock"
  result.Item(commandCount).Index = commandCount
  result.Item(commandCount).SubCommandsCollection = Winpop_Lock.InitializeWinpopLockData()

  result.Count = commandCount + 1

  Return result
End Function
End Module
