Module Reg_Delete
    ''' <summary>
    ''' Builds the item list for a reg delete command. The order is machine, root key, subkey, the
    ''' value choice, the value name, /f and help. There is one path only.
    ''' </summary>
    Public Function InitializeRegDeleteData() As MyCommandItemCollection
        Dim oCommandItem As MyCommandItem
        Dim oCommandItemCollection As New MyCommandItemCollection
        oCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        oCommandItemCollection.IsEndOfBranch = True

        ' curng ng select ung item
        oCommandItemCollection.CurrentlySelectedItemIndex = -1

        oCommandItem = New MyCommandItem
        ' Starts at -1 because every block increments it before use, so the first item is in slot
        ' 0.
        Dim itemIndex As Integer = -1
        Dim itemSyntaxPosition As Integer
        ' The shared counter moves by one per call. Example: if it becomes 5 here, the seven
        ' delete items get positions 6 through 12.
        globalNextSyntaxPosition_ += 1
        itemSyntaxPosition = globalNextSyntaxPosition_



        '*******
        ' ung 1st item
        ' mag-iistart sa \\pcname\

        ' increment indeces

        oCommandItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPosition += 1

        oCommandItem.Index = itemIndex
        oCommandItem.DisplayName = "remote machine" ' ung item 1 lng pag m1n ang lalabas dto
        oCommandItem.Switch = "\\" ' eto ang magiging unang laman lagi ng string

        ' Both entries name {0003-000001}, the root key's GUID below. hklm and hku match that
        ' combo's value strings, the only root keys reg accepts on a remote machine.
        oCommandItem.DependencyPolicies = "hklm{0003-000001}^1~2" & _
            ",hku{0003-000001}^1~2" ' paganahin lng ang combo index 1 at 2 para dun sa 
        ' item na may guid na 0003-000001
        ' nakasalalay itong item na to sa pagpili ng HKLM(1) or HKCU(2)

        oCommandItem.SharedValuesGroupIndex = 62 ' IMPORTANT, pag walang naka-assign na group
        ' wawasakin ang array ng environment sa pag lagay ng TextValue

        oCommandItem.QuotingGroup = 1
        ' This "\" separates the machine name from the root key, giving a path such as
        ' \\pc1\hklm\Software.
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
        ' ReDim Preserve adds one slot and keeps the earlier items. It must come before the
        ' assignment.
        ReDim Preserve oCommandItemCollection.Item(itemIndex)
        oCommandItemCollection.Item(itemIndex) = oCommandItem


        '***********************
        ' root key
        '***********************

        oCommandItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPosition += 1

        oCommandItem.Index = itemIndex
        oCommandItem.DisplayName = "root key"


        ' The machine and subkey policies point here. In this list 0003-000002 belongs to the
        ' value combo, not to a second root key.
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
        SetComboBoxData(oCommandItem.ComboBoxItems, "HKCR", "hkcr", IncrementComboIndex(False, False))
        SetComboBoxData(oCommandItem.ComboBoxItems, "HKU", "hku", IncrementComboIndex(False, False))
        SetComboBoxData(oCommandItem.ComboBoxItems, "HKCC", "hkcc", IncrementComboIndex(False, False))


        oCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ ' if the item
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
        oCommandItem.DisplayName = "subkey"

        oCommandItem.Switch = "\"
        ' This ties the subkey to the root key through GUID 0003-000001.
        oCommandItem.DependencyPolicies = "{0003-000001}^1~2"
        oCommandItem.QuotingGroup = 1
        oCommandItem.SharedValuesGroupIndex = 64


        oCommandItem.InputControlType = InputControlTypeEnum.TextBox
        oCommandItem.IsRequired = True
        oCommandItem.AutoQuote = True
        oCommandItem.ConcatenateTextValueToPrevText = True
        oCommandItem.ConcatenateSwitchToPrevText = True
        oCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ ' if the item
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
        ' item na may guid na 0003-000002
        ' delete specific value name

        ' delete the value of empty value name (Default)
        ' Delete all values under this key


        oCommandItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPosition += 1

        oCommandItem.Index = itemIndex
        oCommandItem.DisplayName = "value"


        ' In the compare and copy lists this same GUID tags the second root key. Here it tags the
        ' value combo.
        oCommandItem.GUID = "0003-000002"
        ' UNG LAHAT NG MGA TEXT BOX ITEM NA
        ' NA NAKA AKO DAPAT DAHIL EFFECTED SILA KAPAG NAGCHACHANGE
        ' ANG COMBOBOX INDEX KAPAG INAAKO DOON SA COMBOBOX IND.
        ' FORCE Text Value Color To Switch Color required lng to para mkita
        ' ung pag start ng mga path ng value
        oCommandItem.ForceTextValueColorToSwitchColor = True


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
            "delete specific value name", "/v", IncrementComboIndex(False, False))
        ' hindi ka gagamit ng new array or another collection
        ' sa mga setting ng array mo lagi mong tatawagin ang combo
        ' box index as mga increment/ decrement lng nc sa array na yun
        '  INCREMENT or DECREMENT combo index ng ISANG BESES LNG PARA MAKALOAD
        ' kung gumawa ka ng bagong comboindex at no need increment or decrement
        SetComboBoxData(oCommandItem.ComboBoxItems, _
            "delete the value of empty value name (Default)", "/ve", IncrementComboIndex(False, False))
        ' /va removes every value under the key. Like /ve, it takes no value name.
        SetComboBoxData(oCommandItem.ComboBoxItems, _
        "delete all values under this key", _
          "/va", IncrementComboIndex(False, False))

        oCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ ' if the item
        ' should retain a permanent background color

        oCommandItem.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve oCommandItemCollection.Item(itemIndex)
        oCommandItemCollection.Item(itemIndex) = oCommandItem


        '******
        ' value name

        oCommandItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPosition += 1

        oCommandItem.Index = itemIndex
        oCommandItem.DisplayName = "Value Name"

        ' The first entry ties this box to the value combo's /v choice through GUID 0003-000002.
        oCommandItem.DependencyPolicies = "/v{0003-000002}^14~2,{0003-000003}^4~3"

        oCommandItem.InputControlType = InputControlTypeEnum.TextBox
        oCommandItem.AutoQuote = True

        oCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ ' if the item
        ' should retain a permanent background color

        oCommandItem.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve oCommandItemCollection.Item(itemIndex)
        oCommandItemCollection.Item(itemIndex) = oCommandItem

        '******

        '******
        '/f Forcefully delete without prompting

        oCommandItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPosition += 1

        oCommandItem.Index = itemIndex
        oCommandItem.DisplayName = "Forcefully delete without prompting"

        ' /f makes reg delete without asking for confirmation.
        oCommandItem.Switch = "/f"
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
        ' The help item is made with New, not InitializeMyCommandItem, so fields not set below
        ' keep their MyCommandItem defaults.
        itemIndex = itemIndex + 1
        itemSyntaxPosition = itemSyntaxPosition + 1
        With helpItem
            ' set the IsHelpItem to true if its a pseudo-cli item
            .Index = itemIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = itemSyntaxPosition


        End With
        ReDim Preserve oCommandItemCollection.Item(itemIndex)
        oCommandItemCollection.Item(itemIndex) = helpItem

        ' itemIndex is the last filled slot, so Count is one more: 7 items, in slots 0 to 6.
        oCommandItemCollection.Count = itemIndex + 1
        Return oCommandItemCollection
    End Function

End Module
