''' <summary>
''' Builds and returns the parameter list for the ipv6 set dynamicportrange command as a new
''' MyCommandItemCollection marked as a branch end with no selection. It defines four argument
''' entries: protocol, start port, port count and store. These are followed by a help entry. Each
''' entry is appended by incrementing a slot counter from -1 and a syntax counter from 6, growing
''' the Item array with ReDim Preserve, and storing the item. Count is set once from the final
''' index.
''' </summary>
Module IPv6_IPv6_Set_DynPortRange
  Public Function InitializeNetshInterfaceIPv6IPv6SetDynPortRangeData() As MyCommandItemCollection
    Dim cmdCollection_ As New MyCommandItemCollection
    With cmdCollection_
      .ExtractDataOfSelectedItemOnly = False
      .IsEndOfBranch = True
      .CurrentlySelectedItemIndex = - 1
      Dim iTM_ As New MyCommandItem
      Dim iNDex_ As Integer = - 1
      Dim syntaxPos_ As Integer = 6
      iTM_ = InitializeMyCommandItem()
      With iTM_
        iNDex_ += 1 : syntaxPos_ += 1
        .DisplayName = "Protocol"
        .Switch= "protocol="
        .Index = iNDex_
        .InputControlType= InputControlTypeEnum.TextAndComboBox
        .IsRequired= True
        ' The two protocol presets need the array bound of 1 and Count of 2. The
        ' IncrementComboIndex-indexed writes must resolve to slots 0, 0, 1, 1.
        .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        .ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "TCP"
        .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "tcp"
        .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "UDP"
        .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "udp"
        .ConcatenateTextValueToPrevText = True
        .SyntaxPosition = syntaxPos_
        .PermanentBgColor= globalItemGroup_1_BackgroundColoR_
      End With
      ReDim Preserve .Item(iNDex_)
      .Item(iNDex_) = iTM_
      iTM_ = InitializeMyCommandItem()
      With iTM_
        iNDex_ += 1 : syntaxPos_ += 1
        .DisplayName = "Start Port"
        .Switch= "startport="
        .Index = iNDex_
        ' Start Port and Number Of Ports set no AutoQuote, unlike the text entries in the other
        ' modules, so their typed values are not marked for quoting.
        .InputControlType= InputControlTypeEnum.TextBox
        .IsRequired= True
        .ConcatenateTextValueToPrevText= True
        .SyntaxPosition = syntaxPos_
        .PermanentBgColor= globalItemGroup_1_BackgroundColoR_
      End With
      ReDim Preserve .Item(iNDex_)
      .Item(iNDex_) = iTM_
      iTM_ = InitializeMyCommandItem()
      With iTM_
        iNDex_ += 1 : syntaxPos_ += 1
        .DisplayName = "Number Of Ports"
        .Switch= "numberofports="
        .Index = iNDex_
        .InputControlType= InputControlTypeEnum.TextBox
        .IsRequired= True
        .ConcatenateTextValueToPrevText= True
        .SyntaxPosition = syntaxPos_
        .PermanentBgColor= globalItemGroup_1_BackgroundColoR_
      End With
      ReDim Preserve .Item(iNDex_)
      .Item(iNDex_) = iTM_
      iTM_ = InitializeMyCommandItem()
      With iTM_
        ' The Store entry here repeats the Store definition from the compartment module, including
        ' the trailing space in the persistent label.
        iNDex_ += 1 : syntaxPos_ += 1
        .Index = iNDex_
        .DisplayName = "Store"
        .Switch= "store="
        .InputControlType= InputControlTypeEnum.TextAndComboBox
        .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        .ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Setting will disappear on next boot"
        .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
        .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Setting will be persistent "
        .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"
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
        ' This help entry uses /? as its switch, where the other command builders shown use ?.
        .Switch= "/?"
        .ExecuteOnDBLClick = True
        .PermanentBgColor= globalHelpItemBackgroundColoR_
        .IsHelpItem= True
        .SyntaxPosition = syntaxPos_
      End With
      ReDim Preserve .Item(iNDex_)
      .Item(iNDex_) = ihelpitm
      ' Five entries occupy indices 0 to 4, so Count is 5, and syntax positions ran from 7 to 11.
      .Count = iNDex_ + 1
      Return cmdCollection_
    End With
  End Function
End Module
