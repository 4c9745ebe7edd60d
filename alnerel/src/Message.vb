' Builds a leaf option list with five alternative recipients: a user name, a session name, a
' session ID, an @ list file and * for all users. These are followed by /server:, /time:, /v and
' /w options, the message text and a Help item. Each recipient names the other four in both its
' DependencyPolicies and its ExclusiveList, which ties the five together as one linked group.
' Indices count from 0 and positions from one past the raised globalNextSyntaxPosition_, and both
' advance together for each of the eleven items.
Option Strict Off
Option Explicit On


Module Message
	
	Public Function InitializeMessageData() As MyCommandItemCollection
		Dim MessageData As MyCommandItemCollection
		Dim currComItem As MyCommandItem
		Dim currCount, CurrentItemPosition As Integer

        MessageData.ExtractDataOfSelectedItemOnly = False
		MessageData.IsEndOfBranch = True
		MessageData.CurrentlySelectedItemIndex = - 1
		
		currComItem = Nothing
		currCount = - 1
		' The counter is raised by one here and left there. The items take the positions after it
		' without moving the shared counter any further.
		globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1 '                             Item syntax position
		CurrentItemPosition = globalNextSyntaxPosition_
		
        'nameofuser
        currCount = currCount + 1 '                Current item's command index
        ' With the counter raised to 20, positions run from 21 for the user name through 31 for
        ' Help.
        CurrentItemPosition = CurrentItemPosition + 1 'Current item's position in Comspec string
		currComItem = InitializeMyCommandItem()
		currComItem.Index = currCount
		currComItem.DisplayName = "name of user to receive message"
		' Each name in these strings is another recipient's display name with the spaces removed,
		' or its switch in the case of @ and *. Renaming or re-switching any recipient therefore
		' means editing the strings held by the other four.
		currComItem.DependencyPolicies = "nameofsessiontoreceivemessage^14~0,numericIDofsessionofusertoreceivemessage^14~0,@^14~0,*^14~0"
		' Hyphens wrap every entry, including the first and last. Each list holds exactly the
		' other four recipients and never the item itself.
		currComItem.ExclusiveList = "-nameofsessiontoreceivemessage-numericIDofsessionofusertoreceivemessage-@-*-"
		currComItem.InputControlType = InputControlTypeEnum.TextBox
		' All five recipients are marked required, including the * check box.
		currComItem.IsRequired = True
		currComItem.AutoQuote = True
        currComItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currComItem.SyntaxPosition = CurrentItemPosition
        ReDim Preserve MessageData.Item(currCount)
        MessageData.Item(currCount) = currComItem

        'nameofsession
        currCount = currCount + 1 '                Current item's command index
        CurrentItemPosition = CurrentItemPosition + 1 'Current item's position in Comspec string
        currComItem = InitializeMyCommandItem()
		currComItem.Index = currCount
		currComItem.DisplayName = "name of session to receive message"
		' Same layout as the user name item, with its own name left out of both strings and the
		' user name put in.
		currComItem.DependencyPolicies = "nameofusertoreceivemessage^14~0,numericIDofsessionofusertoreceivemessage^14~0,@^14~0,*^14~0"
		currComItem.ExclusiveList = "-nameofusertoreceivemessage-numericIDofsessionofusertoreceivemessage-@-*-"
		currComItem.InputControlType = InputControlTypeEnum.TextBox
		currComItem.IsRequired = True
		currComItem.AutoQuote = True
        currComItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currComItem.SyntaxPosition = CurrentItemPosition
        ReDim Preserve MessageData.Item(currCount)
        MessageData.Item(currCount) = currComItem

        'numericID
        currCount = currCount + 1 '                Current item's command index
        CurrentItemPosition = CurrentItemPosition + 1 'Current item's position in Comspec string
        currComItem = InitializeMyCommandItem()
		currComItem.Index = currCount
		currComItem.DisplayName = "numeric ID of session of user to receive message"
		' The numeric ID item follows the same scheme. Its strings list the user and session names
		' plus @ and *.
		currComItem.DependencyPolicies = "nameofusertoreceivemessage^14~0,nameofsessiontoreceivemessage^14~0,@^14~0,*^14~0"
		currComItem.ExclusiveList = "-nameofusertoreceivemessage-nameofsessiontoreceivemessage-@-*-"
        currComItem.InputControlType = InputControlTypeEnum.TextBox
        currComItem.IsRequired = True
        currComItem.AutoQuote = True
        currComItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currComItem.SyntaxPosition = CurrentItemPosition
        ReDim Preserve MessageData.Item(currCount)
		MessageData.Item(currCount) = currComItem
		
        '@listname
        currCount = currCount + 1 '                Current item's command index
        CurrentItemPosition = CurrentItemPosition + 1 'Current item's position in Comspec string
        currComItem = InitializeMyCommandItem()
		currComItem.Index = currCount
		currComItem.DisplayName = "file containing list of user names/ session names/ session IDs to receive message"
		' Among the recipients, only the @ item sets ConcatenateTextValueToPrevText, and only it
		' has a FileOpen browse dialog.
		currComItem.Switch = "@"
		currComItem.DependencyPolicies = "nameofusertoreceivemessage^14~0,nameofsessiontoreceivemessage^14~0,numericIDofsessionofusertoreceivemessage^14~0,*^14~0"
		currComItem.ExclusiveList = "-nameofusertoreceivemessage-nameofsessiontoreceivemessage-numericIDofsessionofusertoreceivemessage-*-"
		currComItem.InputControlType = InputControlTypeEnum.TextBox
		currComItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
		currComItem.IsRequired = True
		currComItem.AutoQuote = True
        currComItem.ConcatenateTextValueToPrevText = True
        currComItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currComItem.SyntaxPosition = CurrentItemPosition
        ReDim Preserve MessageData.Item(currCount)
        MessageData.Item(currCount) = currComItem


        'all users: *
        currCount = currCount + 1 '                Current item's command index
        CurrentItemPosition = CurrentItemPosition + 1 'Current item's position in Comspec string
		currComItem = InitializeMyCommandItem()
		currComItem.Index = currCount
		currComItem.DisplayName = "Send message to all user names on the system"
		' The * recipient is a check box, so it carries no AutoQuote, unlike the four text-box
		' recipients.
		currComItem.Switch = "*"
		currComItem.DependencyPolicies = "nameofusertoreceivemessage^14~0,nameofsessiontoreceivemessage^14~0,numericIDofsessionofusertoreceivemessage^14~0,@^14~0"
		' Its ExclusiveList ends at @ because * never lists itself.
		currComItem.ExclusiveList = "-nameofusertoreceivemessage-nameofsessiontoreceivemessage-numericIDofsessionofusertoreceivemessage-@-"
		currComItem.InputControlType = InputControlTypeEnum.CheckBox
		currComItem.IsRequired = True
        currComItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currComItem.SyntaxPosition = CurrentItemPosition
        ReDim Preserve MessageData.Item(currCount)
		MessageData.Item(currCount) = currComItem
		
		
		currCount = currCount + 1 '                Current item's command index
		CurrentItemPosition = CurrentItemPosition + 1 'Current item's position in Comspec string
		currComItem = InitializeMyCommandItem()
		currComItem.Index = currCount
		currComItem.DisplayName = "Terminal Server Name"
		' Like /time: below, this switch ends in a colon and sets the concatenation flag, so its
		' value follows the switch text.
		currComItem.Switch = "/server:"
		currComItem.InputControlType = InputControlTypeEnum.TextBox
		currComItem.AutoQuote = True
		currComItem.ConcatenateTextValueToPrevText = True
        currComItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currComItem.SyntaxPosition = CurrentItemPosition
        ReDim Preserve MessageData.Item(currCount)
        MessageData.Item(currCount) = currComItem


		currCount = currCount + 1 '                Current item's command index
		CurrentItemPosition = CurrentItemPosition + 1 'Current item's position in Comspec string
		currComItem = InitializeMyCommandItem()
		currComItem.Index = currCount
		currComItem.DisplayName = "amount of time to display message(Seconds)"
		currComItem.Switch = "/time:"
		currComItem.InputControlType = InputControlTypeEnum.TextBox
		currComItem.AutoQuote = True
		currComItem.ConcatenateTextValueToPrevText = True
        currComItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currComItem.SyntaxPosition = CurrentItemPosition
        ReDim Preserve MessageData.Item(currCount)
        MessageData.Item(currCount) = currComItem

        '/V
        currCount = currCount + 1 '                Current item's command index
        CurrentItemPosition = CurrentItemPosition + 1 '                Current item's position in Comspec string
        currComItem = InitializeMyCommandItem()
		currComItem.Index = currCount
		currComItem.DisplayName = "Display information about actions being performed"
		' /v and /w are plain check boxes that set only a switch and a display name.
		currComItem.Switch = "/v"
		currComItem.InputControlType = InputControlTypeEnum.CheckBox
        currComItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currComItem.SyntaxPosition = CurrentItemPosition
        ReDim Preserve MessageData.Item(currCount)
        MessageData.Item(currCount) = currComItem

        '/w
        currCount = currCount + 1 '                Current item's command index
        CurrentItemPosition = CurrentItemPosition + 1 '                Current item's position in Comspec string
        currComItem = InitializeMyCommandItem()
		currComItem.Index = currCount
		currComItem.DisplayName = "Wait for acknowledgement from user that the message has been received"
		currComItem.Switch = "/w"
		currComItem.InputControlType = InputControlTypeEnum.CheckBox
        currComItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currComItem.SyntaxPosition = CurrentItemPosition
        ReDim Preserve MessageData.Item(currCount)
        MessageData.Item(currCount) = currComItem

        'message 
        currCount = currCount + 1 '                Current item's command index
        CurrentItemPosition = CurrentItemPosition + 1 'Current item's position in Comspec string
		currComItem = InitializeMyCommandItem()
		currComItem.Index = currCount
		currComItem.DisplayName = "message"
		currComItem.InputControlType = InputControlTypeEnum.TextBox
		currComItem.AutoQuote = True
        ' The message text is the only item here coloured with group 3. Every other non-Help item
        ' uses group 1.
        currComItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        currComItem.SyntaxPosition = CurrentItemPosition
        ReDim Preserve MessageData.Item(currCount)
        MessageData.Item(currCount) = currComItem

		' Help is built without InitializeMyCommandItem, so any field not set below keeps its
		' default.
		Dim helpItem As MyCommandItem
        currCount = currCount + 1 '                Current object's item index
        CurrentItemPosition = CurrentItemPosition + 1 '                Current object's position in Comspec string
		helpItem.Index = currCount
		helpItem.DisplayName = "Help"
		helpItem.Switch = "/?"
		helpItem.ExecuteOnDBLClick = True
		helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
		helpItem.IsHelpItem = True
		helpItem.SyntaxPosition = CurrentItemPosition
		ReDim Preserve MessageData.Item(currCount)
		MessageData.Item(currCount) = helpItem
		
		' Eleven items, indices 0 to 10, so Count is 11.
		MessageData.Count = currCount + 1
		
		InitializeMessageData = MessageData
	End Function
End Module
