' Builds the smallest of these command forms. It holds the shared server entry, one required zone
' name text box and a help entry, each in its own array slot with a matching Index. SyntaxPosition
' starts at 3, rises by 2 for the zone name to reach 5, and by 1 for help to reach 6.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Module DNSCMD_Zone_TransferKeymaster
	
	Function InitializeDNSCMDZoneTransferKeymasterData() As MyCommandItemCollection
		
		Dim item As MyCommandItem
        InitializeDNSCMDZoneTransferKeymasterData.ExtractDataOfSelectedItemOnly = False
        InitializeDNSCMDZoneTransferKeymasterData.IsEndOfBranch = True
        InitializeDNSCMDZoneTransferKeymasterData.CurrentlySelectedItemIndex = -1
        
        Dim syntaxPosition As Integer
		Dim i As Integer
		i = -1
		syntaxPosition = 3
		
		'1. Server Name
        i = i + 1
        ReDim Preserve InitializeDNSCMDZoneTransferKeymasterData.Item(i)
        ' Slot 0 is the shared server entry and leaves syntaxPosition at 3.
        InitializeDNSCMDZoneTransferKeymasterData.Item(i) = InitializeDNSCMDServerSharedSwitchData
        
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
        
        ' ReDim Preserve adds one slot and keeps slot 0. Dropping Preserve would clear the server
        ' entry.
        ReDim Preserve InitializeDNSCMDZoneTransferKeymasterData.Item(i)
        InitializeDNSCMDZoneTransferKeymasterData.Item(i) = item
        
        'Add the help item at the end
        Dim help_item As MyCommandItem
        i = i + 1
        syntaxPosition = syntaxPosition + 1
        ' help_item is not run through InitializeMyCommandItem, so only the fields set here have
        ' values.
        help_item.Index = i
        help_item.DisplayName = "Help"
        help_item.Switch = "/?"
        help_item.PermanentBgColor = globalHelpItemBackgroundColoR_
        help_item.IsHelpItem = True
        help_item.SyntaxPosition = syntaxPosition

        ReDim Preserve InitializeDNSCMDZoneTransferKeymasterData.Item(i)
        InitializeDNSCMDZoneTransferKeymasterData.Item(i) = help_item

        ' Slots 0 to 2 give a Count of 3.
        InitializeDNSCMDZoneTransferKeymasterData.Count = i + 1
        
    End Function
End Module
