Module Reg_Copy
    ''' <summary>
    ''' Builds the item list for a reg copy command. The order is the source path (machine, root
    ''' key, subkey), the destination path, /s, /f and help. Item i is stored in Item(i) and has
    ''' Index i.
    ''' </summary>
    Public Function InitializeRegCopyData() As MyCommandItemCollection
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
        ' The shared counter moves by one per call, and positions count upward from it. Example:
        ' if it becomes 5 here, the nine copy items get 6 through 14.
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
        oCommandItem.DisplayName = "source machine" ' ung item 1 lng pag m1n ang lalabas dto
        oCommandItem.Switch = "\\" ' eto ang magiging unang laman lagi ng string

        ' Both entries name {0003-000001}, the GUID of the source root key below. hklm and hku
        ' match that combo's value strings, the only root keys reg accepts on a remote machine.
        oCommandItem.DependencyPolicies = "hklm{0003-000001}^1~2" & _
            ",hku{0003-000001}^1~2" ' paganahin lng ang combo index 1 at 2 para dun sa 
        ' item na may guid na 0003-000001
        ' nakasalalay itong item na to sa pagpili ng HKLM(1) or HKCU(2)

        oCommandItem.SharedValuesGroupIndex = 62 ' IMPORTANT, pag walang naka-assign na group
        ' wawasakin ang array ng environment sa pag lagay ng TextValue

        oCommandItem.QuotingGroup = 1
        ' This "\" separates the machine name from the root key, giving a source path such as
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
        ' ReDim Preserve keeps the earlier items while adding one slot. It must come before the
        ' assignment to Item(itemIndex).
        ReDim Preserve oCommandItemCollection.Item(itemIndex)
        oCommandItemCollection.Item(itemIndex) = oCommandItem


        '***********************
        ' root key
        '***********************

        oCommandItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPosition += 1

        oCommandItem.Index = itemIndex
        oCommandItem.DisplayName = "source root key"


        ' The source machine and source subkey point at this GUID. The destination root key uses
        ' 0003-000002.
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
        ' Entries take their index from IncrementComboIndex(False, False), after the single (True,
        ' True) call that opens this list.
        SetComboBoxData(oCommandItem.ComboBoxItems, "HKCR", "hkcr", IncrementComboIndex(False, False))
        SetComboBoxData(oCommandItem.ComboBoxItems, "HKU", "hku", IncrementComboIndex(False, False))
        SetComboBoxData(oCommandItem.ComboBoxItems, "HKCC", "hkcc", IncrementComboIndex(False, False))


        oCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ ' if the item
        ' should retain a permanent background color

        oCommandItem.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve oCommandItemCollection.Item(itemIndex)
        oCommandItemCollection.Item(itemIndex) = oCommandItem


        '******
        ' sussunod na item
        ' 1st branch
        ' subkey\
        ' increment indeces

        oCommandItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPosition += 1

        oCommandItem.Index = itemIndex
        oCommandItem.DisplayName = "source subkey"

        oCommandItem.Switch = "\"
        ' This ties the source subkey to the source root key through GUID 0003-000001.
        oCommandItem.DependencyPolicies = "{0003-000001}^1~2"
        oCommandItem.QuotingGroup = 1
        oCommandItem.SharedValuesGroupIndex = 64


        oCommandItem.InputControlType = InputControlTypeEnum.TextBox
        oCommandItem.IsRequired = True
        oCommandItem.AutoQuote = True
        oCommandItem.ConcatenateTextValueToPrevText = True
        ' Both concatenate flags join the "\" switch and subkey text onto the root key value,
        ' forming one path.
        oCommandItem.ConcatenateSwitchToPrevText = True
        oCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ ' if the item
        ' should retain a permanent background color

        oCommandItem.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve oCommandItemCollection.Item(itemIndex)
        oCommandItemCollection.Item(itemIndex) = oCommandItem


        '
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
        ' The destination path repeats the source block with GUID 0003-000002, quoting group 2
        ' and the group 2 colour, so each path is quoted on its own. reg copy needs both paths.
        oCommandItem.DisplayName = "destination machine" ' ung item 2 lng pag m2n ang lalabas dto
        oCommandItem.Switch = "\\" ' eto ang magiging unang laman lagi ng string

        ' This points at the destination root key's 0003-000002. If it kept 0003-000001, this
        ' machine would follow the source root key.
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
        oCommandItem.DisplayName = "destination root key"


        ' The destination machine and destination subkey refer to this GUID.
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
        oCommandItem.DisplayName = "destination subkey"

        oCommandItem.Switch = "\"
        ' This must name 0003-000002 so the destination subkey follows the destination root key.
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
        ' copy all subkeys and values
        oCommandItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPosition += 1

        oCommandItem.Index = itemIndex
        oCommandItem.DisplayName = "Copy all subkeys and values"

        ' /s makes reg copy include all subkeys and values under the source key.
        oCommandItem.Switch = "/s"
        oCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        oCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ ' if the item
        ' should retain a permanent background color
        oCommandItem.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve oCommandItemCollection.Item(itemIndex)
        oCommandItemCollection.Item(itemIndex) = oCommandItem

        '
        '******
        '******
        ' force the copy without prompting
        oCommandItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPosition += 1

        oCommandItem.Index = itemIndex
        oCommandItem.DisplayName = "Force the copy without prompting"

        ' /f makes reg overwrite without asking for confirmation.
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

        ' itemIndex is the last filled slot, so Count is one more: 9 items, in slots 0 to 8.
        oCommandItemCollection.Count = itemIndex + 1
        Return oCommandItemCollection
    End Function

End Module
