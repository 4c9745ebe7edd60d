' Builds the input entries for a command form with three parts: the shared server entry, a
' required zone name and an optional check box with its own switch, then a help entry. Entries are
' placed one per array slot with matching Index values, and SyntaxPosition starts at 3. The zone
' name text box advances SyntaxPosition by 2, and the check box and help entry each advance it by
' 1.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Module DNSCMD_Zone_SeizeKeymaster
	
	Function InitializeDNSCMDZoneSeizeKeymasterData() As MyCommandItemCollection
		
		Dim item As MyCommandItem
        InitializeDNSCMDZoneSeizeKeymasterData.ExtractDataOfSelectedItemOnly = False
        InitializeDNSCMDZoneSeizeKeymasterData.IsEndOfBranch = True
        InitializeDNSCMDZoneSeizeKeymasterData.CurrentlySelectedItemIndex = -1
        
        Dim syntaxPosition As Integer
		Dim i As Integer
		i = -1
		syntaxPosition = 3
		
		'1. Server Name
        i = i + 1
        ReDim Preserve InitializeDNSCMDZoneSeizeKeymasterData.Item(i)
        ' Slot 0 comes from the shared server builder and does not move syntaxPosition.
        InitializeDNSCMDZoneSeizeKeymasterData.Item(i) = InitializeDNSCMDServerSharedSwitchData
        
        'NAME
        item = InitializeMyCommandItem()
        i = i + 1
        syntaxPosition = syntaxPosition + 2
        item.Index = i
        item.DisplayName = "Zone name"
        item.InputControlType = InputControlTypeEnum.TextBox
        item.IsRequired = True
        item.AutoQuote = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        
        ReDim Preserve InitializeDNSCMDZoneSeizeKeymasterData.Item(i)
        InitializeDNSCMDZoneSeizeKeymasterData.Item(i) = item
        
        item = InitializeMyCommandItem()
        i = i + 1
        ' Zone name took position 5, so this check box gets 6 and help gets 7.
        syntaxPosition = syntaxPosition + 1
        item.Index = i
        item.DisplayName = "Disable key checks"
        item.Switch = "/disablekeychecks"
        ' A check box entry sets no AutoQuote, unlike the text box above. Only its switch
        ' identifies it.
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition

        ReDim Preserve InitializeDNSCMDZoneSeizeKeymasterData.Item(i)
        InitializeDNSCMDZoneSeizeKeymasterData.Item(i) = item
        
        'Add the help item at the end
        Dim help_item As MyCommandItem
        i = i + 1
        syntaxPosition = syntaxPosition + 1
        ' help_item skips InitializeMyCommandItem, so only these fields are set on it.
        help_item.Index = i
        help_item.DisplayName = "Help"
        help_item.Switch = "/?"
        help_item.PermanentBgColor = globalHelpItemBackgroundColoR_
        help_item.IsHelpItem = True
        help_item.SyntaxPosition = syntaxPosition

        ReDim Preserve InitializeDNSCMDZoneSeizeKeymasterData.Item(i)
        InitializeDNSCMDZoneSeizeKeymasterData.Item(i) = help_item

        ' Slots are server 0, zone 1, check box 2 and help 3, giving a Count of 4. Count must stay
        ' equal to the last slot plus one, or entries will be cut off or read past the end.
        InitializeDNSCMDZoneSeizeKeymasterData.Count = i + 1
        
    End Function
End Module
