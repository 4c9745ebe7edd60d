''' <summary>
''' Assembles the sixteen-entry top-level menu for terminal-server work. Ten entries are command
''' roots, and each fills its SubCommandsCollection by calling another module's initializer. The
''' other six are GUI tool entries that carry a path in Switch, add a Description and have no child
''' list. All entries share one SyntaxPosition taken from the global counter on entry. Each child
''' initializer advances globalNextSyntaxPosition_ and leaves it there, so the counter is reset to
''' that position before every entry. Entries are appended one at a time by growing the array, and
''' Count is written last.
''' </summary>
Module TerminalServer
	''' <summary>
	''' Builds the top-level terminal-server menu. Each entry is either a command root with its own
	''' option list or a graphical tool launched by its path.
	''' </summary>
	Public Function InitializeTerminalServerData() As MyCommandItemCollection
		' Unlike the option lists, this collection never sets IsEndOfBranch, and ten of its
		' entries hold child lists.
		Dim myMainCommandCollection As New MyCommandItemCollection
		' Set True at this level, while the option lists built below set it False.
		myMainCommandCollection.ExtractDataOfSelectedItemOnly = True
		' -1 is not a valid array index, so no entry starts selected.
		myMainCommandCollection.CurrentlySelectedItemIndex = -1

		' Starts at -1 because every entry increments it before use, which puts the first entry at
		' index 0.
		Dim lastItemIndex As Int32 = -1
		' Set once and never advanced, unlike in the option lists, so every entry below gets the
		' same SyntaxPosition.
		Dim currentPosition As Int32
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
		' If the counter enters at 4, this makes it 5, and all sixteen entries then carry
		' SyntaxPosition 5.
		currentPosition = globalNextSyntaxPosition_
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		lastItemIndex = lastItemIndex + 1
		' Child initializers such as TSConnect advance the global counter themselves and never put
		' it back. It is therefore reset to this level's position before every entry. Without the
		' reset, each later option list would start numbering after the previous one. With 5 here,
		' every child list moves it to 6 and numbers its options from 7.
		globalNextSyntaxPosition_ = currentPosition
		' ReDim Preserve grows the array by one and keeps the earlier entries. Fields are then
		' written straight into the new slot with no New, so the slot must already hold an item.
		ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
		myMainCommandCollection.Item(lastItemIndex).DisplayName = "Message"
		myMainCommandCollection.Item(lastItemIndex).FullName = "Send a message to a user on a terminal server"
		' Every entry gets this same value, so only Index tells the entries apart by their place
		' in the array.
		myMainCommandCollection.Item(lastItemIndex).SyntaxPosition = currentPosition
		myMainCommandCollection.Item(lastItemIndex).Switch = "Msg"
		' Index mirrors the array slot and runs from 0 to 15 across the sixteen entries.
		myMainCommandCollection.Item(lastItemIndex).Index = lastItemIndex
		' Every entry here, tool or command, is flagged IsCommandRoot.
		myMainCommandCollection.Item(lastItemIndex).IsCommandRoot = True
		' The child list reads the global counter at this moment, so the reset above has to come
		' before this call.
		myMainCommandCollection.Item(lastItemIndex).SubCommandsCollection = Message.InitializeMessageData()
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		lastItemIndex = lastItemIndex + 1
		' Same reset as above. Here it comes before the resize, which is equally fine because the
		' resize does not touch the counter.
		globalNextSyntaxPosition_ = currentPosition
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
		myMainCommandCollection.Item(lastItemIndex).DisplayName = "MSTSC"
		myMainCommandCollection.Item(lastItemIndex).FullName = "create terminal server connections and edit Remote Desktop Connection (.rdp) configuration files"
		myMainCommandCollection.Item(lastItemIndex).SyntaxPosition = currentPosition
		' For command-root entries the Switch holds the command word, and the child list assigned
		' below holds its options.
		myMainCommandCollection.Item(lastItemIndex).Switch = "Mstsc"
		myMainCommandCollection.Item(lastItemIndex).Index = lastItemIndex
		myMainCommandCollection.Item(lastItemIndex).IsCommandRoot = True
		' Because of the reset, the Mstsc initializer sees the same starting counter that the
		' Message initializer saw.
		myMainCommandCollection.Item(lastItemIndex).SubCommandsCollection = Mstsc.InitializeMstscData()
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		lastItemIndex = lastItemIndex + 1
		' This discards whatever value the Mstsc initializer left in the counter.
		globalNextSyntaxPosition_ = currentPosition
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
		myMainCommandCollection.Item(lastItemIndex).DisplayName = "TS connect"
		myMainCommandCollection.Item(lastItemIndex).FullName = "Terminal server connect - Connect to another session on a terminal server"
		myMainCommandCollection.Item(lastItemIndex).SyntaxPosition = currentPosition
		myMainCommandCollection.Item(lastItemIndex).Switch = "Tscon"
		myMainCommandCollection.Item(lastItemIndex).Index = lastItemIndex
		myMainCommandCollection.Item(lastItemIndex).IsCommandRoot = True
		' With the counter reset to 5, TSConnect raises it to 6 and numbers its five options 7 to
		' 11.
		myMainCommandCollection.Item(lastItemIndex).SubCommandsCollection = TSConnect.InitializeTSConnectData()
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		lastItemIndex = lastItemIndex + 1
		' This puts back the base that TSConnect moved up by one.
		globalNextSyntaxPosition_ = currentPosition
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
		myMainCommandCollection.Item(lastItemIndex).DisplayName = "TS disconnect"
		myMainCommandCollection.Item(lastItemIndex).FullName = "Terminal server disconnect - disconnect a session from a terminal server"
		myMainCommandCollection.Item(lastItemIndex).SyntaxPosition = currentPosition
		' Tsdiscon is the command word, and its options come from the TSDisconnect list assigned a
		' few lines below.
		myMainCommandCollection.Item(lastItemIndex).Switch = "Tsdiscon"
		myMainCommandCollection.Item(lastItemIndex).Index = lastItemIndex
		myMainCommandCollection.Item(lastItemIndex).IsCommandRoot = True
		' Only this root and log off combine ExecuteOnDBLClick with an option list.
		myMainCommandCollection.Item(lastItemIndex).ExecuteOnDBLClick = True
		' TSDisconnect starts from the same base, so its four options take 7 to 10. Each numbering
		' is held inside its own child list.
		myMainCommandCollection.Item(lastItemIndex).SubCommandsCollection = TSDisconnect.InitializeTSDisconnectData()
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		lastItemIndex = lastItemIndex + 1
		' Without this reset, the counter would still be 6 after TSDisconnect. TSProfile would
		' then raise it to 7 and number its options from 8 instead of 7.
		globalNextSyntaxPosition_ = currentPosition
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
		myMainCommandCollection.Item(lastItemIndex).DisplayName = "TS profile"
		myMainCommandCollection.Item(lastItemIndex).FullName = "terminal service profile - Copy the Terminal Services user configuration information from one user to another"
		myMainCommandCollection.Item(lastItemIndex).SyntaxPosition = currentPosition
		myMainCommandCollection.Item(lastItemIndex).Switch = "Tsprof"
		myMainCommandCollection.Item(lastItemIndex).Index = lastItemIndex
		myMainCommandCollection.Item(lastItemIndex).IsCommandRoot = True
		' TSProfile adds eight items, seven options and Help, at positions 7 to 14 from the same
		' base.
		myMainCommandCollection.Item(lastItemIndex).SubCommandsCollection = TSProfile.InitializeTSProfileData()
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		lastItemIndex = lastItemIndex + 1
		' This restores the base after TSProfile left the counter one higher.
		globalNextSyntaxPosition_ = currentPosition
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
		myMainCommandCollection.Item(lastItemIndex).DisplayName = "Change"
		myMainCommandCollection.Item(lastItemIndex).FullName = "Change terminal server settings for logons, COM port mappings, and install mode"
		myMainCommandCollection.Item(lastItemIndex).SyntaxPosition = currentPosition
		myMainCommandCollection.Item(lastItemIndex).Switch = "Change"
		myMainCommandCollection.Item(lastItemIndex).Index = lastItemIndex
		myMainCommandCollection.Item(lastItemIndex).IsCommandRoot = True
		' The Change list is built from the restored base like every other child list.
		myMainCommandCollection.Item(lastItemIndex).SubCommandsCollection = Change.InitializeChangeData()
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		lastItemIndex = lastItemIndex + 1
		globalNextSyntaxPosition_ = currentPosition
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
		myMainCommandCollection.Item(lastItemIndex).DisplayName = "log off user"
		myMainCommandCollection.Item(lastItemIndex).FullName = "Log off a user from a session on a terminal server and delete the session from the server"
		myMainCommandCollection.Item(lastItemIndex).SyntaxPosition = currentPosition
		myMainCommandCollection.Item(lastItemIndex).Switch = "Logoff"
		myMainCommandCollection.Item(lastItemIndex).Index = lastItemIndex
		myMainCommandCollection.Item(lastItemIndex).IsCommandRoot = True
		myMainCommandCollection.Item(lastItemIndex).ExecuteOnDBLClick = True
		' This call runs after the reset at the top of this entry, so the Logoff list starts from
		' the same base.
		myMainCommandCollection.Item(lastItemIndex).SubCommandsCollection = Logoff.InitializeLogoffData()
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		lastItemIndex = lastItemIndex + 1
		' The reset runs even though the next entry is a tool that builds no child list, which
		' keeps every entry's steps alike.
		globalNextSyntaxPosition_ = currentPosition
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
		myMainCommandCollection.Item(lastItemIndex).DisplayName = "Terminal srv cfg"
		myMainCommandCollection.Item(lastItemIndex).FullName = "Terminal Server Management"
		' Description is set only on the six tool entries. The command roots carry only
		' DisplayName and FullName.
		myMainCommandCollection.Item(lastItemIndex).Description = "Configure Terminal Server settings"
		myMainCommandCollection.Item(lastItemIndex).SyntaxPosition = currentPosition
		' Tool entries have no SubCommandsCollection. The Switch holds the tool's path, with
		' %SystemRoot% left unexpanded in the string.
		myMainCommandCollection.Item(lastItemIndex).Switch = "%SystemRoot%\system32\tsconfig.msc"
		myMainCommandCollection.Item(lastItemIndex).Index = lastItemIndex
		myMainCommandCollection.Item(lastItemIndex).IsCommandRoot = True
		' IsGUITool and ExecuteOnDBLClick are what the six tool entries share, and none of them is
		' given a SubCommandsCollection.
		myMainCommandCollection.Item(lastItemIndex).IsGUITool = True
		myMainCommandCollection.Item(lastItemIndex).ExecuteOnDBLClick = True
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		lastItemIndex = lastItemIndex + 1
		globalNextSyntaxPosition_ = currentPosition
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
		myMainCommandCollection.Item(lastItemIndex).DisplayName = "Terminal Srvs Mgr"
		myMainCommandCollection.Item(lastItemIndex).FullName = "Terminal Services Manager"
		myMainCommandCollection.Item(lastItemIndex).Description = "manage Terminal Services"
		myMainCommandCollection.Item(lastItemIndex).SyntaxPosition = currentPosition
		' This entry has the same shape as the previous tool entry, and only the names,
		' description and path differ.
		myMainCommandCollection.Item(lastItemIndex).Switch = "%SystemRoot%\system32\tsadmin.msc"
		myMainCommandCollection.Item(lastItemIndex).Index = lastItemIndex
		myMainCommandCollection.Item(lastItemIndex).IsCommandRoot = True
		myMainCommandCollection.Item(lastItemIndex).IsGUITool = True
		myMainCommandCollection.Item(lastItemIndex).ExecuteOnDBLClick = True
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		lastItemIndex = lastItemIndex + 1
		globalNextSyntaxPosition_ = currentPosition
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
		myMainCommandCollection.Item(lastItemIndex).DisplayName = "TS Gateway Mgr"
		myMainCommandCollection.Item(lastItemIndex).FullName = "Terminal Server Gateway Manager"
		myMainCommandCollection.Item(lastItemIndex).Description = "Configure and manage TS Gateway servers"
		myMainCommandCollection.Item(lastItemIndex).SyntaxPosition = currentPosition
		' Every tool path starts with the unexpanded %SystemRoot% variable, as the first tool
		' entry does.
		myMainCommandCollection.Item(lastItemIndex).Switch = "%SystemRoot%\system32\tsgateway.msc"
		myMainCommandCollection.Item(lastItemIndex).Index = lastItemIndex
		myMainCommandCollection.Item(lastItemIndex).IsCommandRoot = True
		myMainCommandCollection.Item(lastItemIndex).IsGUITool = True
		myMainCommandCollection.Item(lastItemIndex).ExecuteOnDBLClick = True
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		lastItemIndex = lastItemIndex + 1
		globalNextSyntaxPosition_ = currentPosition
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
		myMainCommandCollection.Item(lastItemIndex).DisplayName = "TS Licensing Mgr"
		myMainCommandCollection.Item(lastItemIndex).FullName = "Terminal Server Licensing Manager"
		myMainCommandCollection.Item(lastItemIndex).Description = "Manage client access licensing for Terminal Server"
		myMainCommandCollection.Item(lastItemIndex).SyntaxPosition = currentPosition
		' This path names an .exe rather than an .msc console file, and it is stored the same way.
		myMainCommandCollection.Item(lastItemIndex).Switch = "%SystemRoot%\system32\licmgr.exe"
		myMainCommandCollection.Item(lastItemIndex).Index = lastItemIndex
		myMainCommandCollection.Item(lastItemIndex).IsCommandRoot = True
		myMainCommandCollection.Item(lastItemIndex).IsGUITool = True
		myMainCommandCollection.Item(lastItemIndex).ExecuteOnDBLClick = True
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		lastItemIndex = lastItemIndex + 1
		globalNextSyntaxPosition_ = currentPosition
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
		myMainCommandCollection.Item(lastItemIndex).DisplayName = "TS RemoteApp mgr"
		myMainCommandCollection.Item(lastItemIndex).FullName = "Terminal Server RemoteApp manager"
		myMainCommandCollection.Item(lastItemIndex).Description = "Manage list of RemoteApp programs"
		myMainCommandCollection.Item(lastItemIndex).SyntaxPosition = currentPosition
		myMainCommandCollection.Item(lastItemIndex).Switch = "%SystemRoot%\system32\remoteprograms.msc"
		myMainCommandCollection.Item(lastItemIndex).Index = lastItemIndex
		myMainCommandCollection.Item(lastItemIndex).IsCommandRoot = True
		myMainCommandCollection.Item(lastItemIndex).IsGUITool = True
		myMainCommandCollection.Item(lastItemIndex).ExecuteOnDBLClick = True
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		lastItemIndex = lastItemIndex + 1
		globalNextSyntaxPosition_ = currentPosition
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
		myMainCommandCollection.Item(lastItemIndex).DisplayName = "Remote desktops"
		myMainCommandCollection.Item(lastItemIndex).FullName = "Remote Desktop Service Management"
		myMainCommandCollection.Item(lastItemIndex).Description = "Connect to multiple remote desktops"
		myMainCommandCollection.Item(lastItemIndex).SyntaxPosition = currentPosition
		' Unlike the other tool entries, this Switch carries an argument after the path.
		myMainCommandCollection.Item(lastItemIndex).Switch = "%SystemRoot%\system32\tsmmc.msc /s"
		myMainCommandCollection.Item(lastItemIndex).Index = lastItemIndex
		myMainCommandCollection.Item(lastItemIndex).IsCommandRoot = True
		myMainCommandCollection.Item(lastItemIndex).IsGUITool = True
		myMainCommandCollection.Item(lastItemIndex).ExecuteOnDBLClick = True
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		lastItemIndex = lastItemIndex + 1
		' The list returns to command roots here, so this reset again sets the base the
		' Reset_Session initializer starts from.
		globalNextSyntaxPosition_ = currentPosition
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
		' Here Index is written first. The order of these writes does not matter, because each one
		' sets a separate field of the same slot.
		myMainCommandCollection.Item(lastItemIndex).Index = lastItemIndex
		myMainCommandCollection.Item(lastItemIndex).DisplayName = "Reset session"
		myMainCommandCollection.Item(lastItemIndex).FullName = "reset ( delete) a session on a terminal server"
		myMainCommandCollection.Item(lastItemIndex).Switch = "Reset session"
		myMainCommandCollection.Item(lastItemIndex).SyntaxPosition = currentPosition
		myMainCommandCollection.Item(lastItemIndex).IsCommandRoot = True
		myMainCommandCollection.Item(lastItemIndex).SubCommandsCollection = Reset_Session.InitializeResetSessionData()
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		lastItemIndex = lastItemIndex + 1
		globalNextSyntaxPosition_ = currentPosition
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
		' As in the previous entry, Index is set before the other fields.
		myMainCommandCollection.Item(lastItemIndex).Index = lastItemIndex
		myMainCommandCollection.Item(lastItemIndex).DisplayName = "shadow"
		myMainCommandCollection.Item(lastItemIndex).FullName = "remotely control an active session of another user on a terminal server"
		myMainCommandCollection.Item(lastItemIndex).Switch = "Shadow"
		myMainCommandCollection.Item(lastItemIndex).SyntaxPosition = currentPosition
		myMainCommandCollection.Item(lastItemIndex).IsCommandRoot = True
		myMainCommandCollection.Item(lastItemIndex).SubCommandsCollection = Reset_Session.InitializeResetSessionData()
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		lastItemIndex = lastItemIndex + 1
		' This reset comes before the last command root, so Query's list starts from the same base
		' as the rest.
		globalNextSyntaxPosition_ = currentPosition
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		ReDim Preserve myMainCommandCollection.Item(lastItemIndex)
		myMainCommandCollection.Item(lastItemIndex).DisplayName = "Query "
		myMainCommandCollection.Item(lastItemIndex).FullName = "Display information about processes, sessions, and terminal servers"
		myMainCommandCollection.Item(lastItemIndex).SyntaxPosition = currentPosition
		myMainCommandCollection.Item(lastItemIndex).Switch = "Query"
		myMainCommandCollection.Item(lastItemIndex).Index = lastItemIndex
		myMainCommandCollection.Item(lastItemIndex).IsCommandRoot = True
		' No reset follows this last child call, so on return globalNextSyntaxPosition_ holds
		' whatever InitializeQueryData left in it.
		myMainCommandCollection.Item(lastItemIndex).SubCommandsCollection = Query.InitializeQueryData()
		'~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
		myMainCommandCollection.Count = lastItemIndex + 1
		' Sixteen entries end at index 15, so Count was set to 16.
		Return myMainCommandCollection
	End Function
End Module
