Module Reg_Compare
    ''' <summary>
    ''' Builds the item list for a reg compare command. The order is the first path (machine, root
    ''' key, subkey), then the second path, the value choice and its name, the output level, /s and
    ''' help. Item i is stored in Item(i) and has Index i.
    ''' </summary>
    Public Function InitializeRegCompareData() As MyCommandItemCollection
        Dim oCommandItem As MyCommandItem
        Dim oCommandItemCollection As New MyCommandItemCollection
        oCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        oCommandItemCollection.IsEndOfBranch = True

        ' curng ng select ung item
        oCommandItemCollection.CurrentlySelectedItemIndex = -1

        oCommandItem = New MyCommandItem
        ' Starts at -1 because every item block increments it before use, so the first item lands
        ' in slot 0.
        Dim itemIndex As Integer = -1
        Dim itemSyntaxPosition As Integer
        ' The shared counter moves by one per call, and this list's positions count upward from
        ' it. Example: if it becomes 5 here, the eleven compare items get positions 6 through 16,
        ' and help gets 16.
        globalNextSyntaxPosition_ += 1
        itemSyntaxPosition = globalNextSyntaxPosition_



        '*******
        ' ung 1st item
        ' mag-iistart sa \\pcname\

        ' increment indeces

        oCommandItem = InitializeMyCommandItem()
        ' Both counters move together for every item, so Index, SyntaxPosition and array order
        ' stay in step. Skipping one of the two increments shifts every later item.
        itemIndex += 1
        itemSyntaxPosition += 1

        oCommandItem.Index = itemIndex
        oCommandItem.DisplayName = "machine 1" ' ung item 1 lng pag m1n ang lalabas dto
        oCommandItem.Switch = "\\" ' eto ang magiging unang laman lagi ng string

        ' Both entries name {0003-000001}, the GUID set on root key 1 below, so renaming either
        ' side breaks the link. The hklm and hku prefixes match the value strings passed to
        ' SetComboBoxData for that combo. reg accepts only HKLM and HKU on a remote machine, and
        ' these are the only two root keys listed here.
        oCommandItem.DependencyPolicies = "hklm{0003-000001}^1~2" & _
            ",hku{0003-000001}^1~2" ' paganahin lng ang combo index 1 at 2 para dun sa 
        ' item na may guid na 0003-000001
        ' nakasalalay itong item na to sa pagpili ng HKLM(1) or HKCU(2)

        oCommandItem.SharedValuesGroupIndex = 62 ' IMPORTANT, pag walang naka-assign na group
        ' wawasakin ang array ng environment sa pag lagay ng TextValue

        oCommandItem.QuotingGroup = 1
        ' This "\" separates the machine name from the root key. Together with the subkey's "\"
        ' switch it gives one path such as \\pc1\hklm\Software.
        oCommandItem.TextValueAppendage = "\" ' segundang idadagdag isusunod sa "" na TextValue
        oCommandItem.InputControlType = InputControlTypeEnum.TextBox
        oCommandItem.AppendToNextText = True ' dito mo tinitingnan kung isasama ba sa barba-barbaro
        ' ang pag concatenate sa susunod na value
        ' b4 this is important
        oCommandItem.AutoQuote = True
        oCommandItem.ConcatenateTextValueToPrevText = True ' to be able to process 
        ' values that are consolidated with previous text value


        oCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ ' if the item
        ' should retain a permanent background color

        oCommandItem.SyntaxPosition = itemSyntaxPosition
        ' ReDim Preserve grows the array to itemIndex + 1 slots and keeps the earlier items. It
        ' has to run before the assignment, or Item(itemIndex) would be past the end.
        ReDim Preserve oCommandItemCollection.Item(itemIndex)
        oCommandItemCollection.Item(itemIndex) = oCommandItem


        '***********************
        ' root key
        '***********************

        oCommandItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPosition += 1

        oCommandItem.Index = itemIndex
        oCommandItem.DisplayName = "root key 1"


        ' The dependency policies of machine 1 and subkey 1 point at this GUID. Each combo GUID in
        ' this list is different: 0003-000001, 0003-000002 and 0003-000003.
        oCommandItem.GUID = "0003-000001"
        ' UNG LAHAT NG MGA TEXT BOX ITEM NA
        ' NA NAKA AKO DAPAT DAHIL EFFECTED SILA KAPAG NAGCHACHANGE
        ' ANG COMBOBOX INDEX KAPAG INAAKO DOON SA COMBOBOX IND.
        ' FORCE Text Value Color To Switch Color required lng to para mkita
        ' ung pag start ng mga path ng value
        oCommandItem.ForceTextValueColorToSwitchColor = True

        oCommandItem.QuotingGroup = 1
        oCommandItem.SharedValuesGroupIndex = 63


        oCommandItem.InputControlType = InputControlTypeEnum.ComboBox ' dynamic na combobox


        oCommandItem.IsRequired = True

        oCommandItem.AutoQuote = True ' autoquote

        ' every time gagawa ka ng bagong combo box item gumagamit ka ng bagong index
        ' INITIALLY SETTING THIS TO or Incrementing this ay 
        ' ibig sabihin GAGAWA KA NG BAGONG COMBOBOX ITEM LIST
        ' HINDI KA KUMUKUHA SA ARRAY

        IncrementComboIndex(True, True)
        ' eto pag naka true.. angf ibig sabihin is mag iincrement ka ng comboBoxindex
        'at sasabihin mo luma na to kapag DICOMPLETE FALSE
        ' ang ibig sabihin kapag completed ang vvariable at ang
        ' loading ng array ay pwede muli itong isabit sa  mga op'ns

        SetComboBoxData(oCommandItem.ComboBoxItems, "HKLM", "hklm", IncrementComboIndex(False, False))
        ' hindi ka gagamit ng new array or another collection
        ' sa mga setting ng array mo lagi mong tatawagin ang combo
        ' box index as mga increment/ decrement lng nc sa array na yun
        '  INCREMENT or DECREMENT combo index ng ISANG BESES LNG PARA MAKALOAD
        ' kung gumawa ka ng bagong comboindex at no need increment or decrement
        SetComboBoxData(oCommandItem.ComboBoxItems, "HKCU", "hkcu", IncrementComboIndex(False, False))
        ' Each entry takes its index from IncrementComboIndex(False, False), after the one
        ' IncrementComboIndex(True, True) call above that opens this item's list. New entries
        ' belong between that call and the next item block.
        SetComboBoxData(oCommandItem.ComboBoxItems, "HKCR", "hkcr", IncrementComboIndex(False, False))
        ' The value text "hku" is matched by the hku prefix in machine 1's dependency policy, so
        ' it must not be changed on one side only.
        SetComboBoxData(oCommandItem.ComboBoxItems, "HKU", "hku", IncrementComboIndex(False, False))
        SetComboBoxData(oCommandItem.ComboBoxItems, "HKCC", "hkcc", IncrementComboIndex(False, False))


        oCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ ' if the item
        ' should retain a permanent background color

        oCommandItem.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve oCommandItemCollection.Item(itemIndex)
        oCommandItemCollection.Item(itemIndex) = oCommandItem


        '******
        ' sussunod na item
        '1st branch
        ' subkey\
        ' increment indeces

        oCommandItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPosition += 1

        oCommandItem.Index = itemIndex
        oCommandItem.DisplayName = "subkey 1"

        oCommandItem.Switch = "\"
        ' This ties subkey 1 to root key 1 through the GUID. Unlike the machine item's policy, it
        ' has no value prefix before the braces.
        oCommandItem.DependencyPolicies = "{0003-000001}^1~2"
        oCommandItem.QuotingGroup = 1
        oCommandItem.SharedValuesGroupIndex = 64


        oCommandItem.InputControlType = InputControlTypeEnum.TextBox
        oCommandItem.IsRequired = True
        oCommandItem.AutoQuote = True
        oCommandItem.ConcatenateTextValueToPrevText = True
        ' With both concatenate flags set, the "\" switch and the subkey text join the root key
        ' value into one path rather than a separate argument.
        oCommandItem.ConcatenateSwitchToPrevText = True
        oCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ ' if the item
        ' should retain a permanent background color

        oCommandItem.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve oCommandItemCollection.Item(itemIndex)
        oCommandItemCollection.Item(itemIndex) = oCommandItem


        '
        '******
        ' 1ST BRANCH END
        '2nd branch 
        ' \\pcname\ root key\subkey


        ' ITEMS STARTING HERE!!!
        ' increment indeces

        oCommandItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPosition += 1

        oCommandItem.Index = itemIndex
        ' The second path repeats the first block for the other key being compared, but uses GUID
        ' 0003-000002, quoting group 2 and the group 2 colour, so each path is quoted on its own.
        oCommandItem.DisplayName = "machine 2" ' ung item 2 lng pag m2n ang lalabas dto
        oCommandItem.Switch = "\\" ' eto ang magiging unang laman lagi ng string

        ' This points at root key 2's GUID 0003-000002, not 0003-000001. A copy of the first
        ' branch that keeps the old GUID would tie this machine to the first root key.
        oCommandItem.DependencyPolicies = "hklm{0003-000002}^1~2" & _
            ",hku{0003-000002}^1~2" ' paganahin lng ang combo index 1 at 2 para dun sa 
        ' item na may guid na 0003-000002
        ' nakasalalay itong item na to sa pagpili ng HKLM(1) or HKCU(2)

        oCommandItem.QuotingGroup = 2
        oCommandItem.TextValueAppendage = "\" ' segundang idadagdag isusunod sa "" na TextValue
        oCommandItem.InputControlType = InputControlTypeEnum.TextBox
        oCommandItem.AppendToNextText = True ' dito mo tinitingnan kung isasama ba sa barba-barbaro
        ' ang pag concatenate sa susunod na value
        ' b4 this is important
        oCommandItem.AutoQuote = True
        oCommandItem.ConcatenateTextValueToPrevText = True ' to be able to process 
        ' values that are consolidated with previous text value


        oCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_ ' if the item
        ' should retain a permanent background color

        oCommandItem.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve oCommandItemCollection.Item(itemIndex)
        oCommandItemCollection.Item(itemIndex) = oCommandItem


        '***********************
        ' root key
        '***********************

        oCommandItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPosition += 1

        oCommandItem.Index = itemIndex
        oCommandItem.DisplayName = "root key 2"


        ' Machine 2 and subkey 2 refer to this GUID through their dependency policies.
        oCommandItem.GUID = "0003-000002"
        ' UNG LAHAT NG MGA TEXT BOX ITEM NA
        ' NA NAKA AKO DAPAT DAHIL EFFECTED SILA KAPAG NAGCHACHANGE
        ' ANG COMBOBOX INDEX KAPAG INAAKO DOON SA COMBOBOX IND.
        ' FORCE Text Value Color To Switch Color required lng to para mkita
        ' ung pag start ng mga path ng value
        oCommandItem.ForceTextValueColorToSwitchColor = True

        oCommandItem.QuotingGroup = 2


        oCommandItem.InputControlType = InputControlTypeEnum.ComboBox ' dynamic na combobox


        oCommandItem.IsRequired = True

        oCommandItem.AutoQuote = True ' autoquote

        ' every time gagawa ka ng bagong combo box item gumagamit ka ng bagong index
        ' INITIALLY SETTING THIS TO or Incrementing this ay 
        ' ibig sabihin GAGAWA KA NG BAGONG COMBOBOX ITEM LIST
        ' HINDI KA KUMUKUHA SA ARRAY

        IncrementComboIndex(True, True)
        ' eto pag naka true.. angf ibig sabihin is mag iincrement ka ng comboBoxindex
        'at sasabihin mo luma na to kapag DICOMPLETE FALSE
        ' ang ibig sabihin kapag completed ang vvariable at ang
        ' loading ng array ay pwede muli itong isabit sa  mga op'ns

        SetComboBoxData(oCommandItem.ComboBoxItems, "HKLM", "hklm", IncrementComboIndex(False, False))
        ' hindi ka gagamit ng new array or another collection
        ' sa mga setting ng array mo lagi mong tatawagin ang combo
        ' box index as mga increment/ decrement lng nc sa array na yun
        '  INCREMENT or DECREMENT combo index ng ISANG BESES LNG PARA MAKALOAD
        ' kung gumawa ka ng bagong comboindex at no need increment or decrement
        SetComboBoxData(oCommandItem.ComboBoxItems, "HKCU", "hkcu", IncrementComboIndex(False, False))
        SetComboBoxData(oCommandItem.ComboBoxItems, "HKCR", "hkcr", IncrementComboIndex(False, False))
        SetComboBoxData(oCommandItem.ComboBoxItems, "HKU", "hku", IncrementComboIndex(False, False))
        SetComboBoxData(oCommandItem.ComboBoxItems, "HKCC", "hkcc", IncrementComboIndex(False, False))


        oCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_ ' if the item
        ' should retain a permanent background color

        oCommandItem.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve oCommandItemCollection.Item(itemIndex)
        oCommandItemCollection.Item(itemIndex) = oCommandItem


        '******
        ' sussunod na item
        ' subkey\
        ' increment indeces

        oCommandItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPosition += 1

        oCommandItem.Index = itemIndex
        oCommandItem.DisplayName = "subkey 2"

        oCommandItem.Switch = "\"
        ' This must name 0003-000002 so that subkey 2 follows root key 2, not root key 1.
        oCommandItem.DependencyPolicies = "{0003-000002}^1~2"
        oCommandItem.QuotingGroup = 2
        oCommandItem.InputControlType = InputControlTypeEnum.TextBox
        oCommandItem.IsRequired = True
        oCommandItem.AutoQuote = True
        oCommandItem.ConcatenateTextValueToPrevText = True
        oCommandItem.ConcatenateSwitchToPrevText = True
        oCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_ ' if the item
        ' should retain a permanent background color

        oCommandItem.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve oCommandItemCollection.Item(itemIndex)
        oCommandItemCollection.Item(itemIndex) = oCommandItem


        '******
        'syntax  
        ' /v 
        ' "Value Name"

        '******
        ' the value switch
        ' ; paganahin lng ang combo index 1 at 2 para dun sa 
        ' item na may guid na 0003-000003
        ' compare specific value name

        ' compare the value of empty value name (Default). 

        oCommandItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPosition += 1

        oCommandItem.Index = itemIndex
        oCommandItem.DisplayName = "value"


        ' The Value Name item below refers to this GUID with a /v prefix.
        oCommandItem.GUID = "0003-000003"
        ' UNG LAHAT NG MGA TEXT BOX ITEM NA
        ' NA NAKA AKO DAPAT DAHIL EFFECTED SILA KAPAG NAGCHACHANGE
        ' ANG COMBOBOX INDEX KAPAG INAAKO DOON SA COMBOBOX IND.
        ' FORCE Text Value Color To Switch Color required lng to para mkita
        ' ung pag start ng mga path ng value
        oCommandItem.ForceTextValueColorToSwitchColor = True


        ' /v picks one named value and /ve picks the empty (Default) name. Unlike the path parts,
        ' this combo and the output combo are not marked IsRequired.
        oCommandItem.InputControlType = InputControlTypeEnum.ComboBox ' dynamic na combobox


        oCommandItem.AutoQuote = True ' autoquote

        ' every time gagawa ka ng bagong combo box item gumagamit ka ng bagong index
        ' INITIALLY SETTING THIS TO or Incrementing this ay 
        ' ibig sabihin GAGAWA KA NG BAGONG COMBOBOX ITEM LIST
        ' HINDI KA KUMUKUHA SA ARRAY

        IncrementComboIndex(True, True)
        ' eto pag naka true.. angf ibig sabihin is mag iincrement ka ng comboBoxindex
        'at sasabihin mo luma na to kapag DICOMPLETE FALSE
        ' ang ibig sabihin kapag completed ang vvariable at ang
        ' loading ng array ay pwede muli itong isabit sa  mga op'ns

        SetComboBoxData(oCommandItem.ComboBoxItems, _
            "compare specific value name", "/v", IncrementComboIndex(False, False))
        ' hindi ka gagamit ng new array or another collection
        ' sa mga setting ng array mo lagi mong tatawagin ang combo
        ' box index as mga increment/ decrement lng nc sa array na yun
        '  INCREMENT or DECREMENT combo index ng ISANG BESES LNG PARA MAKALOAD
        ' kung gumawa ka ng bagong comboindex at no need increment or decrement
        SetComboBoxData(oCommandItem.ComboBoxItems, _
            "compare the value of empty value name (Default)", "/ve", IncrementComboIndex(False, False))

        oCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ ' if the item
        ' should retain a permanent background color

        oCommandItem.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve oCommandItemCollection.Item(itemIndex)
        oCommandItemCollection.Item(itemIndex) = oCommandItem


        '******
        ' value name
        ' paganahin lang yung item na may GUID na 0003-000003

        oCommandItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPosition += 1

        oCommandItem.Index = itemIndex
        oCommandItem.DisplayName = "Value Name"

        ' The /v prefix is the value string of this list's /v entry, and 0003-000003 is the value
        ' combo's GUID. No policy here names /ve.
        oCommandItem.DependencyPolicies = "/v{0003-000003}^14~2"

        oCommandItem.InputControlType = InputControlTypeEnum.TextBox
        oCommandItem.IsRequired = True
        oCommandItem.AutoQuote = True

        oCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ ' if the item
        ' should retain a permanent background color

        oCommandItem.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve oCommandItemCollection.Item(itemIndex)
        oCommandItemCollection.Item(itemIndex) = oCommandItem

        '******

        '******
        ' output levels

        oCommandItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPosition += 1

        oCommandItem.Index = itemIndex
        oCommandItem.DisplayName = "output"

        ' FORCE Text Value Color To Switch Color required lng to para mkita
        ' ung pag start ng mga path ng value
        oCommandItem.ForceTextValueColorToSwitchColor = True


        ' The four entries carry reg compare's /oa, /od, /os and /on output switches, and the
        ' drop-down holds one choice at a time.
        oCommandItem.InputControlType = InputControlTypeEnum.ComboBox ' dynamic na combobox


        oCommandItem.AutoQuote = True ' autoquote

        ' every time gagawa ka ng bagong combo box item gumagamit ka ng bagong index
        ' INITIALLY SETTING THIS TO or Incrementing this ay 
        ' ibig sabihin GAGAWA KA NG BAGONG COMBOBOX ITEM LIST
        ' HINDI KA KUMUKUHA SA ARRAY

        IncrementComboIndex(True, True)
        ' eto pag naka true.. angf ibig sabihin is mag iincrement ka ng comboBoxindex
        'at sasabihin mo luma na to kapag DICOMPLETE FALSE
        ' ang ibig sabihin kapag completed ang vvariable at ang
        ' loading ng array ay pwede muli itong isabit sa  mga op'ns

        SetComboBoxData(oCommandItem.ComboBoxItems, _
            "Output all of differences and matches", "/oa", IncrementComboIndex(False, False))
        ' hindi ka gagamit ng new array or another collection
        ' sa mga setting ng array mo lagi mong tatawagin ang combo
        ' box index as mga increment/ decrement lng nc sa array na yun
        '  INCREMENT or DECREMENT combo index ng ISANG BESES LNG PARA MAKALOAD
        ' kung gumawa ka ng bagong comboindex at no need increment or decrement
        SetComboBoxData(oCommandItem.ComboBoxItems, _
            "Output only differences", "/od", IncrementComboIndex(False, False))
        SetComboBoxData(oCommandItem.ComboBoxItems, _
            "Output only matches", "/os", IncrementComboIndex(False, False))
        SetComboBoxData(oCommandItem.ComboBoxItems, _
            "No output", "/on", IncrementComboIndex(False, False))

        oCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ ' if the item
        ' should retain a permanent background color

        oCommandItem.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve oCommandItemCollection.Item(itemIndex)
        oCommandItemCollection.Item(itemIndex) = oCommandItem


        '******
        ' method of comparison
        oCommandItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPosition += 1

        oCommandItem.Index = itemIndex
        oCommandItem.DisplayName = "Compare all subkeys and values"

        ' /s makes reg compare go through all subkeys and values, not just the given key.
        oCommandItem.Switch = "/s"
        oCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        oCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ ' if the item
        ' should retain a permanent background color
        oCommandItem.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve oCommandItemCollection.Item(itemIndex)
        oCommandItemCollection.Item(itemIndex) = oCommandItem

        '
        '******

        Dim helpItem As MyCommandItem
        'adding the help TARGET item
        helpItem = New MyCommandItem
        ' The help item is made with New rather than InitializeMyCommandItem. Every field not set
        ' in the With block keeps its MyCommandItem default.
        itemIndex = itemIndex + 1
        itemSyntaxPosition = itemSyntaxPosition + 1
        With helpItem
            ' set the IsHelpItem to true if its a pseudo-cli item
            .Index = itemIndex
            .DisplayName = "Help"
            ' /? makes reg print the usage text for the command.
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = itemSyntaxPosition


        End With
        ' Help always takes the last slot, so the Count below includes it.
        ReDim Preserve oCommandItemCollection.Item(itemIndex)
        oCommandItemCollection.Item(itemIndex) = helpItem

        ' itemIndex is the last filled slot, so Count is one more: 11 items, in slots 0 to 10.
        oCommandItemCollection.Count = itemIndex + 1
        Return oCommandItemCollection
    End Function

End Module
