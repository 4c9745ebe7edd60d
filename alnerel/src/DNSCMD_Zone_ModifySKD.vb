' Builds the list of input entries for a command form: a shared server entry, a required zone name
' and GUID, four switch-bearing period fields, a three-choice rollover action list, and a closing
' help entry. Entries go into the returned collection one at a time, each getting the next array
' slot, an Index equal to that slot and a SyntaxPosition. Text box entries advance SyntaxPosition
' by 2, and the list and help entries advance it by 1. Count is set last from the final slot.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Module DNSCMD_Zone_ModifySKD
	
	''' <summary>
	''' The function name doubles as the return variable, so every field and array slot set on it is
	''' what the caller receives. No local collection is created.
	''' </summary>
	Function InitializeDNSCMDZoneModifySKDData() As MyCommandItemCollection
		
		Dim item As MyCommandItem
        InitializeDNSCMDZoneModifySKDData.ExtractDataOfSelectedItemOnly = False
        InitializeDNSCMDZoneModifySKDData.IsEndOfBranch = True
        ' -1 lies outside the 0-based slots filled below, so at the start it points at no entry.
        InitializeDNSCMDZoneModifySKDData.CurrentlySelectedItemIndex = -1
        
        Dim syntaxPosition As Integer
		Dim i As Integer
		i = -1
		' The server entry in slot 0 leaves this at 3, so the first entry that takes a position
		' gets 5.
		syntaxPosition = 3
		
		'1. Server Name
        i = i + 1
        ReDim Preserve InitializeDNSCMDZoneModifySKDData.Item(i)
        ' The server entry is built by InitializeDNSCMDServerSharedSwitchData, which each of the
        ' command builders here also calls for their slot 0. Its fields are not set in this file.
        InitializeDNSCMDZoneModifySKDData.Item(i) = InitializeDNSCMDServerSharedSwitchData
        
        'NAME
        item = InitializeMyCommandItem()
        i = i + 1
        ' Worked positions: zone name 5, GUID 7, then the four period fields 9, 11, 13 and 15. The
        ' rollover action takes 16 and help takes 17.
        syntaxPosition = syntaxPosition + 2
        item.Index = i
        item.DisplayName = "Zone name"
        item.InputControlType = InputControlTypeEnum.TextBox
        item.IsRequired = True
        item.AutoQuote = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        
        ' ReDim Preserve grows the array to i+1 slots and keeps the earlier entries. Because i was
        ' raised just before, item.Index and the slot it lands in always agree.
        ReDim Preserve InitializeDNSCMDZoneModifySKDData.Item(i)
        InitializeDNSCMDZoneModifySKDData.Item(i) = item
        
        item = InitializeMyCommandItem()
        i = i + 1
        syntaxPosition = syntaxPosition + 2
        item.Index = i
        item.DisplayName = "GUID"
        item.InputControlType = InputControlTypeEnum.TextBox
        item.IsRequired = True
        item.AutoQuote = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        
        ReDim Preserve InitializeDNSCMDZoneModifySKDData.Item(i)
        InitializeDNSCMDZoneModifySKDData.Item(i) = item
        
        item = InitializeMyCommandItem()
        i = i + 1
        syntaxPosition = syntaxPosition + 2
        item.Index = i
        item.DisplayName = "DNSKEY signature validity period (seconds)"
        ' The period entries set a Switch but not IsRequired, so unlike zone name and GUID they
        ' are optional and carry their switch text.
        item.Switch = "/dnskeysignaturevalidityperiod"
        item.InputControlType = InputControlTypeEnum.TextBox
        item.AutoQuote = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        
        ReDim Preserve InitializeDNSCMDZoneModifySKDData.Item(i)
        InitializeDNSCMDZoneModifySKDData.Item(i) = item
        
        item = InitializeMyCommandItem()
        i = i + 1
        syntaxPosition = syntaxPosition + 2
        item.Index = i
        item.DisplayName = "DS signature validity period (seconds)"
        item.Switch = "/dssignaturevalidityperiod"
        item.InputControlType = InputControlTypeEnum.TextBox
        item.AutoQuote = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        
        ReDim Preserve InitializeDNSCMDZoneModifySKDData.Item(i)
        InitializeDNSCMDZoneModifySKDData.Item(i) = item
        
        item = InitializeMyCommandItem()
        i = i + 1
        syntaxPosition = syntaxPosition + 2
        item.Index = i
        item.DisplayName = "Standard signature validity period (seconds)"
        item.Switch = "/standardsignaturevalidityperiod"
        item.InputControlType = InputControlTypeEnum.TextBox
        item.AutoQuote = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        
        ReDim Preserve InitializeDNSCMDZoneModifySKDData.Item(i)
        InitializeDNSCMDZoneModifySKDData.Item(i) = item
        
        item = InitializeMyCommandItem()
        i = i + 1
        syntaxPosition = syntaxPosition + 2
        item.Index = i
        item.DisplayName = "Rollover period (seconds)"
        item.Switch = "/rolloverperiod"
        item.InputControlType = InputControlTypeEnum.TextBox
        item.AutoQuote = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        
        ReDim Preserve InitializeDNSCMDZoneModifySKDData.Item(i)
        InitializeDNSCMDZoneModifySKDData.Item(i) = item
        
        item = InitializeMyCommandItem()
        i = i + 1
        ' This list entry advances by 1 instead of 2, the same step the help entry uses below.
        syntaxPosition = syntaxPosition + 1
        item.Index = i
        item.DisplayName = "Next rollover action"
        item.Switch = "/nextrolloveraction"
        item.InputControlType = InputControlTypeEnum.ComboBox
        item.AutoQuote = True
        'Populate combobox
        IncrementComboIndex(True, True)
        SetComboBoxData(item.ComboBoxItems, "Normal", "normal", IncrementComboIndex(False, False))
        SetComboBoxData(item.ComboBoxItems, "Revoke standby", "revokestandby", IncrementComboIndex(False, False))
        SetComboBoxData(item.ComboBoxItems, "Retire", "retire", IncrementComboIndex(False, False))
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition

        ReDim Preserve InitializeDNSCMDZoneModifySKDData.Item(i)
        InitializeDNSCMDZoneModifySKDData.Item(i) = item
        
        'Add the help item at the end
        Dim help_item As MyCommandItem
        i = i + 1
        syntaxPosition = syntaxPosition + 1
        ' help_item is declared but not passed through InitializeMyCommandItem, so only the fields
        ' set here are given values. IsHelpItem marks it as the help entry.
        help_item.Index = i
        help_item.DisplayName = "Help"
        help_item.Switch = "/?"
        help_item.PermanentBgColor = globalHelpItemBackgroundColoR_
        help_item.IsHelpItem = True
        help_item.SyntaxPosition = syntaxPosition

        ReDim Preserve InitializeDNSCMDZoneModifySKDData.Item(i)
        InitializeDNSCMDZoneModifySKDData.Item(i) = help_item
        
        ' Slots run 0 to 8 here (server, zone, GUID, four periods, rollover action, help), so
        ' Count becomes 9.
        InitializeDNSCMDZoneModifySKDData.Count = i + 1
        
    End Function
End Module
