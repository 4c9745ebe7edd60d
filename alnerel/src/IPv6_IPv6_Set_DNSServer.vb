''' <summary>
''' Builds and returns the parameter list for the ipv6 set dnsserver command as a new
''' MyCommandItemCollection marked as a branch end with no selection. The first entry is taken whole
''' from the shared interface-name builder, and only its position fields are reset. The remaining
''' entries are built locally: source, server address, registration and validation, followed by a
''' help entry. Each one is appended by incrementing the slot and syntax counters, growing the array
''' with ReDim Preserve, and storing the item. Count is set from the last index at the end.
''' </summary>
Module IPv6_IPv6_Set_DNSServer
  Public Function InitializeNetshInterfaceIPv6IPv6SetDNSServerData() As MyCommandItemCollection
    ' netsh interface ipv6 set dnsserver 
    '[interface = ] ifname [{source = dhcp[index = 0]}]]
    '{address = none | address[index = integer1 [validate = { yes | no }]]
    '[register = { none | primary | both }]
    '[validate = { yes | no }]

    Dim cmdCollection_ As New MyCommandItemCollection
    With cmdCollection_
      .ExtractDataOfSelectedItemOnly = False
      .IsEndOfBranch = True
      .CurrentlySelectedItemIndex = - 1
      Dim iTM_ As New MyCommandItem
      Dim iNDex_ As Integer = - 1
      Dim syntaxPos_ As Integer = 6
      iNDex_ += 1 : syntaxPos_ += 1
      ReDim Preserve .Item(iNDex_)
      ' This entry comes ready-made from the shared interface-name builder. Only Index and
      ' SyntaxPosition are overwritten next, to 0 and 7, so every other field keeps the shared
      ' definition.
      .Item(iNDex_) = _Netsh_InterfaceName_Shared_Switch.InitializeNesthInterfaceNameSharedSwitchData

      With .Item(iNDex_)
        .Index = iNDex_ : .SyntaxPosition = syntaxPos_
      End With
      iTM_ = InitializeMyCommandItem()
      With iTM_
        iNDex_ += 1 : syntaxPos_ += 1
        .Index = iNDex_
        .DisplayName = "Source"
        .Switch= "source="
        .InputControlType= InputControlTypeEnum.TextAndComboBox
        .IsRequired= True
        ' The presets are DHCP and static. The array bound of 1 and Count of 2 must match the two
        ' label and switch pairs written below.
        .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        .ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "DHCP"
        .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "dhcp"
        .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Static"
        .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "static"
        .ConcatenateTextValueToPrevText= True
        .PermanentBgColor= globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = syntaxPos_
      End With
      ReDim Preserve .Item(iNDex_)
      .Item(iNDex_) = iTM_
      iTM_ = InitializeMyCommandItem()
      With iTM_
        iNDex_ += 1 : syntaxPos_ += 1
        .Index = iNDex_
        .DisplayName = "Server IPv6 Address"
        .Switch= "address="
        ' This is the only entry in this file with a DependencyPolicies string. The string names
        ' the source= switch and is stored exactly as given.
        .DependencyPolicies = "source=^14~24"
        .InputControlType= InputControlTypeEnum.TextAndComboBox
        .IsRequired= True
        ' A single preset supplies the literal none, with array bound 0 and Count 1 kept in step.
        .ComboBoxItems.Item = New MyComboBoxItemStruct(0) {}
        .ComboBoxItems.Count = 1
        IncrementComboIndex(True, True)
        .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Clear the list of DNS servers"
        .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "none"

        .ConcatenateTextValueToPrevText= True
        .AutoQuote= True
        .SyntaxPosition = syntaxPos_ : .PermanentBgColor= globalItemGroup_1_BackgroundColoR_
      End With
      ReDim Preserve .Item(iNDex_)
      .Item(iNDex_) = iTM_
      iTM_ = InitializeMyCommandItem()
      With iTM_
        iNDex_ += 1 : syntaxPos_ += 1
        .Index = iNDex_
        ' Register specifies whether to use dynamic DNS registration at this specific interface. Most computers register the connection-specific suffix as an AResource Record at dynamic DNS servers.
        .DisplayName = "Dynamic DNS Registration"
        .Switch= "register="
        .InputControlType= InputControlTypeEnum.TextAndComboBox
        ' There are three presets, so the bound is 2 and Count is 3. The six indexed writes must
        ' resolve to slots 0, 0, 1, 1, 2, 2 for each label to stay with its switch.
        .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
        .ComboBoxItems.Count = 3
        IncrementComboIndex(True, True)
        .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disable Dynamic DNS registration."
        .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "none"
        .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Register under the primary DNS suffix only"
        .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "primary"
        .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Register under both primary and connection-specific suffixes."
        .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "both"

        .ConcatenateTextValueToPrevText= True
        .PermanentBgColor= globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = syntaxPos_
      End With
      ReDim Preserve .Item(iNDex_)
      .Item(iNDex_) = iTM_
      iTM_ = InitializeMyCommandItem()
      With iTM_
        iNDex_ += 1 : syntaxPos_ += 1
        .Index = iNDex_
        .DisplayName = "Validate"
        .Switch= "validate="
        .InputControlType= InputControlTypeEnum.TextAndComboBox
        .AutoQuote= True
        ' Validate does not build its own list and takes the shared yesNoCombO_ value as its combo
        ' items.
        .ComboBoxItems = yesNoCombO_
        .ConcatenateTextValueToPrevText= True
        .PermanentBgColor= globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = syntaxPos_
      End With
      ReDim Preserve .Item(iNDex_)
      .Item(iNDex_) = iTM_
      Dim ihelpitm As New MyCommandItem
      With ihelpitm
        iNDex_ += 1 : syntaxPos_ += 1
        .Index = iNDex_
        .DisplayName = "Help"
        .Switch= "?"
        .ExecuteOnDBLClick = True
        .PermanentBgColor= globalHelpItemBackgroundColoR_
        .IsHelpItem= True
        .SyntaxPosition = syntaxPos_
      End With
      ReDim Preserve .Item(iNDex_)
      .Item(iNDex_) = ihelpitm
      ' Six entries occupy indices 0 to 5, so Count is 6, and syntax positions ran from 7 to 12.
      .Count = iNDex_ + 1
      Return cmdCollection_
    End With
  End Function
End Module
