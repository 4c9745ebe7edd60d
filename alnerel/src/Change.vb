' Builds the top-level option list for the change command, with logon, port, user and Help entries
' that all share one syntax position. Each of the first three entries carries a sub-collection
' built by its own initializer. The shared counter globalNextSyntaxPosition_ is raised once and
' then set back to that value before each child initializer runs, so every branch numbers its
' items from the same base.
Option Strict Off
Option Explicit On


Module Change
	
	Public Function InitializeChangeData() As MyCommandItemCollection
		Dim Change_ As MyCommandItemCollection
		Change_.ExtractDataOfSelectedItemOnly = True
		Change_.CurrentlySelectedItemIndex = - 1
		
		' Starts at -1 so the increment before each entry puts the first entry at index 0.
		Dim currIndx As Integer = - 1
		Dim currPos As Integer
		globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
		currPos = globalNextSyntaxPosition_
		currIndx = currIndx + 1
		' Setting the counter back before each child keeps the branches aligned. For example, with
		' the counter at 5 on entry, currPos is 6. The port and user initializers each raise it to
		' 7 and number their items from 8.
		globalNextSyntaxPosition_ = currPos
		ReDim Preserve Change_.Item(currIndx)
		Change_.Item(currIndx).DisplayName = "logon"
		Change_.Item(currIndx).FullName = "Enable or disable logons from client sessions on a terminal server, or display current logon status"
		Change_.Item(currIndx).SyntaxPosition = currPos
		Change_.Item(currIndx).Switch = "logon"
		Change_.Item(currIndx).Index = currIndx
		Change_.Item(currIndx).SubCommandsCollection = InitializeChangeLogonData()
		currIndx = currIndx + 1
		globalNextSyntaxPosition_ = currPos
		ReDim Preserve Change_.Item(currIndx)
		Change_.Item(currIndx).DisplayName = "port"
		Change_.Item(currIndx).FullName = "List or change the COM port mappings to be compatible with MS-DOS applications"
		Change_.Item(currIndx).SyntaxPosition = currPos
		Change_.Item(currIndx).Index = currIndx
		Change_.Item(currIndx).ExecuteOnDBLClick = True
		Change_.Item(currIndx).SubCommandsCollection = InitializeChangePortData()
		currIndx = currIndx + 1
		globalNextSyntaxPosition_ = currPos
		ReDim Preserve Change_.Item(currIndx)
		Change_.Item(currIndx).DisplayName = "user"
		Change_.Item(currIndx).FullName = "Change the install mode for the terminal server"
		Change_.Item(currIndx).SyntaxPosition = currPos
		Change_.Item(currIndx).Switch = "user"
		Change_.Item(currIndx).Index = currIndx
		Change_.Item(currIndx).SubCommandsCollection = InitializeChangeUserData()
		currIndx = currIndx + 1
		globalNextSyntaxPosition_ = currPos
		ReDim Preserve Change_.Item(currIndx)
		' Help sets no FullName and no sub-collection, only the /? switch.
		Change_.Item(currIndx).DisplayName = "Help"
		Change_.Item(currIndx).SyntaxPosition = currPos
		Change_.Item(currIndx).Switch = "/?"
		Change_.Item(currIndx).Index = currIndx
		Change_.Item(currIndx).ExecuteOnDBLClick = True
		' Count is one past the last index, so 4 here.
		Change_.Count = currIndx + 1
		InitializeChangeData = Change_
	End Function
End Module
