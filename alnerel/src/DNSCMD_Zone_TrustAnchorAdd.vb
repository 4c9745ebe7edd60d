' Builds the input entries for a trust anchor form: the shared server entry, a required node name
' and a required RR type list with the choices DNSKEY and DS, followed by fields for both choices.
' Flags, key protocol and Base64 data carry a DependencyPolicies string beginning "dnskey", and
' key tag, digest type and digest carry one beginning "ds". These prefixes match the values of the
' RR type list. Crypto algorithm has no policy string. Entries fill one slot each with matching
' Index. Text boxes advance SyntaxPosition by 2, and lists and help advance it by 1.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Module DNSCMD_Zone_TrustAnchorAdd
	
	Function InitializeDNSCMDTrustAnchorAddData() As MyCommandItemCollection
		
		Dim item As MyCommandItem
        InitializeDNSCMDTrustAnchorAddData.ExtractDataOfSelectedItemOnly = False
        InitializeDNSCMDTrustAnchorAddData.IsEndOfBranch = True
        InitializeDNSCMDTrustAnchorAddData.CurrentlySelectedItemIndex = -1
        
        Dim syntaxPosition As Integer
		Dim i As Integer
		i = -1
		syntaxPosition = 3
		
		'1. Server Name
        i = i + 1
        ReDim Preserve InitializeDNSCMDTrustAnchorAddData.Item(i)
        InitializeDNSCMDTrustAnchorAddData.Item(i) = InitializeDNSCMDServerSharedSwitchData
        
        'NAME
        item = InitializeMyCommandItem()
        i = i + 1
        syntaxPosition = syntaxPosition + 2
        item.Index = i
        ' None of the entries in this file sets a Switch, apart from help.
        item.DisplayName = "node name"
        item.InputControlType = InputControlTypeEnum.TextBox
        item.IsRequired = True
        item.AutoQuote = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        
        ReDim Preserve InitializeDNSCMDTrustAnchorAddData.Item(i)
        InitializeDNSCMDTrustAnchorAddData.Item(i) = item
        
        item = InitializeMyCommandItem()
        i = i + 1
        ' Node name took 5, so the RR type list gets 6.
        syntaxPosition = syntaxPosition + 1
        item.Index = i
        item.DisplayName = "RR type"
        item.InputControlType = InputControlTypeEnum.ComboBox
        ' This is the only required list here. Its option values "dnskey" and "ds" are the same
        ' strings that start the DependencyPolicies of the fields that follow.
        item.IsRequired = True
        item.AutoQuote = True
        'Populate combobox
        IncrementComboIndex(True, True)
        SetComboBoxData(item.ComboBoxItems, "DNSKEY", "dnskey", IncrementComboIndex(False, False))
        SetComboBoxData(item.ComboBoxItems, "DS", "ds", IncrementComboIndex(False, False))
         
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition

        ReDim Preserve InitializeDNSCMDTrustAnchorAddData.Item(i)
        InitializeDNSCMDTrustAnchorAddData.Item(i) = item
        
        
        item = InitializeMyCommandItem()
        i = i + 1
        syntaxPosition = syntaxPosition + 1
        item.Index = i
        item.DisplayName = "Flags"
        ' This policy string is the same one used by Key protocol and Base64 data.
        item.DependencyPolicies = "dnskey^1~2"
        item.InputControlType = InputControlTypeEnum.ComboBox
        item.AutoQuote = True
        'Populate combobox
        IncrementComboIndex(True, True)
        ' The stored values are the numbers 256 and 257, not the labels, and the labels describe
        ' each number.
        SetComboBoxData(item.ComboBoxItems, "Zone Signing Key (Zone Key flag)", "256", IncrementComboIndex(False, False))
        SetComboBoxData(item.ComboBoxItems, "Key Signing Key (Zone Key flag and Secure Entry Point flag)", "257", IncrementComboIndex(False, False))
         
        
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition

        ReDim Preserve InitializeDNSCMDTrustAnchorAddData.Item(i)
        InitializeDNSCMDTrustAnchorAddData.Item(i) = item
        
		item = InitializeMyCommandItem()
		i = i + 1
		' Flags took 7, so this text box gets 9.
		syntaxPosition = syntaxPosition + 2
		item.Index = i
		item.DisplayName = "Key protocol"
        item.DependencyPolicies = "dnskey^1~2"
		item.InputControlType = InputControlTypeEnum.TextBox
		item.AutoQuote = True
		item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		item.SyntaxPosition = syntaxPosition
		
		ReDim Preserve InitializeDNSCMDTrustAnchorAddData.Item(i)
		InitializeDNSCMDTrustAnchorAddData.Item(i) = item
        
		item = InitializeMyCommandItem()
		i = i + 1
		syntaxPosition = syntaxPosition + 2
        item.Index = i
        item.DisplayName = "Key tag"
        ' Key tag gets 11. Its "ds" policy string is shared with Digest type and Digest.
        item.DependencyPolicies = "ds^1~2"
        item.InputControlType = InputControlTypeEnum.TextBox
		item.AutoQuote = True
		item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		item.SyntaxPosition = syntaxPosition
		
		ReDim Preserve InitializeDNSCMDTrustAnchorAddData.Item(i)
		InitializeDNSCMDTrustAnchorAddData.Item(i) = item
		

		
        item = InitializeMyCommandItem()
        i = i + 1
        ' Crypto algorithm gets 12 and carries no DependencyPolicies, so it is set up the same way
        ' for both RR type choices.
        syntaxPosition = syntaxPosition + 1
        item.Index = i
        item.DisplayName = "Crypto algorithm"
        item.InputControlType = InputControlTypeEnum.ComboBox
        item.AutoQuote = True
        'Populate combobox
        IncrementComboIndex(True, True)
        ' Each option stores the numeric code from its second argument, and the label is only for
        ' display.
        SetComboBoxData(item.ComboBoxItems, "RSA-SHA1", "5", IncrementComboIndex(False, False))
        SetComboBoxData(item.ComboBoxItems, "RSA-SHA1 (NSEC3)", "7", IncrementComboIndex(False, False))
        SetComboBoxData(item.ComboBoxItems, "RSASHA256", "8", IncrementComboIndex(False, False))
        SetComboBoxData(item.ComboBoxItems, "RSASHA512", "10", IncrementComboIndex(False, False))
        SetComboBoxData(item.ComboBoxItems, "ECDSAP256SHA256 (TBD)", "253", IncrementComboIndex(False, False))
        SetComboBoxData(item.ComboBoxItems, "ECDSAP384SHA384 (TBD)", "254", IncrementComboIndex(False, False))
         
        
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition

        ReDim Preserve InitializeDNSCMDTrustAnchorAddData.Item(i)
        InitializeDNSCMDTrustAnchorAddData.Item(i) = item
        
		item = InitializeMyCommandItem()
		i = i + 1
		' Base64 data gets 14.
		syntaxPosition = syntaxPosition + 2
		item.Index = i
		item.DisplayName = "Base64 data"
        item.DependencyPolicies = "dnskey^1~2"
		item.InputControlType = InputControlTypeEnum.TextBox
		item.AutoQuote = True
		item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		item.SyntaxPosition = syntaxPosition
		
		ReDim Preserve InitializeDNSCMDTrustAnchorAddData.Item(i)
		InitializeDNSCMDTrustAnchorAddData.Item(i) = item
        
        item = InitializeMyCommandItem()
        i = i + 1
        syntaxPosition = syntaxPosition + 1
        item.Index = i
        item.DisplayName = "Digest type"
        ' Digest type gets 15 and offers two numeric codes, 1 and 2.
        item.DependencyPolicies = "ds^1~2"
        item.InputControlType = InputControlTypeEnum.ComboBox
        item.AutoQuote = True
        'Populate combobox
        IncrementComboIndex(True, True)
        SetComboBoxData(item.ComboBoxItems, "SHA-1", "1", IncrementComboIndex(False, False))
        SetComboBoxData(item.ComboBoxItems, "SHA-256", "2", IncrementComboIndex(False, False))
         
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition

        ReDim Preserve InitializeDNSCMDTrustAnchorAddData.Item(i)
        InitializeDNSCMDTrustAnchorAddData.Item(i) = item
        
		item = InitializeMyCommandItem()
		i = i + 1
		' Digest gets 17, and help below takes 18.
		syntaxPosition = syntaxPosition + 2
        item.Index = i
        item.DisplayName = "Digest"
        item.DependencyPolicies = "ds^1~2"
        item.InputControlType = InputControlTypeEnum.TextBox
		item.AutoQuote = True
		item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		item.SyntaxPosition = syntaxPosition
		
		ReDim Preserve InitializeDNSCMDTrustAnchorAddData.Item(i)
		InitializeDNSCMDTrustAnchorAddData.Item(i) = item
		
		'Add the help item at the end
		Dim help_item As MyCommandItem
        i = i + 1
        syntaxPosition = syntaxPosition + 1
        ' help_item skips InitializeMyCommandItem, so only the fields set here have values.
        help_item.Index = i
		help_item.DisplayName = "Help"
		help_item.Switch = "/?"
		help_item.PermanentBgColor = globalHelpItemBackgroundColoR_
		help_item.IsHelpItem = True
        help_item.SyntaxPosition = syntaxPosition
		
		ReDim Preserve InitializeDNSCMDTrustAnchorAddData.Item(i)
		InitializeDNSCMDTrustAnchorAddData.Item(i) = help_item
		
		' Slots run 0 to 10 (server, node name, RR type, flags, protocol, key tag, algorithm,
		' Base64 data, digest type, digest, help), so Count becomes 11.
		InitializeDNSCMDTrustAnchorAddData.Count = i + 1
		
	End Function
End Module
