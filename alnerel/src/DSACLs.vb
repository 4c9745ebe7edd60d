''' <summary>
''' Builds the ordered set of command items a user can pick to compose one command: a target object,
''' inheritance and protection options, grant, remove and deny entries, restore and ownership
''' toggles, LDAP connection settings, and a closing help item. InitializeDSACLsData appends each
''' item to a growing array, giving it a running index and a syntax position. Together these fix
''' where the item sits in the list and where its switch falls in the built command. The returned
''' collection is marked as the end of a branch with no item selected, and its Count is set once,
''' after the last item.
''' </summary>
Module DSACLs
    ''' <summary>
    ''' Builds a new collection on each call, and the caller gets that instance. Nothing here reads
    ''' or changes state shared between calls, other than the global background colours.
    ''' </summary>
    Public Function InitializeDSACLsData() As MyCommandItemCollection
        Dim xDat As MyCommandItemCollection = New MyCommandItemCollection()
        xDat.ExtractDataOfSelectedItemOnly = False 'need to extract all items
        xDat.IsEndOfBranch = True 'end of branch found, no more routers to create
        ' Minus one lies outside the item range of 0 to 17, so the collection starts with no item
        ' selected.
        xDat.CurrentlySelectedItemIndex = -1
        Dim xItem As New MyCommandItem()
        ' Starts at minus one so that the first increment gives index 0, the first zero-based
        ' array slot.
        Dim xIndex As Integer = -1
        ' Starts at 1 and is raised before every item, so positions run from 2 for the Object item
        ' to 19 for Help. No two items share a position, and list order matches syntax order.
        Dim syntaxLevel As Integer = 1
        '0
        xItem = InitializeMyCommandItem()
        ' Every block repeats the same order: get a fresh item, advance both counters, set fields,
        ' then grow the array and store the item at the new index.
        xIndex += 1
        syntaxLevel += 1
        xItem.Index = xIndex
        xItem.DisplayName = "Object"        'Name for the Drag/Drop control
        ' The Object item is the only one marked required, and the only one with AutoQuote set.
        xItem.IsRequired = True             'is this item required?
        xItem.InputControlType = InputControlTypeEnum.TextBox
        xItem.AutoQuote = True
        xItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        xItem.SyntaxPosition = syntaxLevel
        ' Preserve keeps the items already stored while the upper bound grows to xIndex, so after
        ' each block the array length is xIndex + 1.
        ReDim Preserve xDat.Item(xIndex)
        xDat.Item(xIndex) = xItem
        '1
        xItem = InitializeMyCommandItem()
        xIndex += 1
        syntaxLevel += 1
        xItem.Index = xIndex
        xItem.DisplayName = "Inheritance Flag"         'Name for the Drag/Drop control
        xItem.Switch = "/I:"
        ' An upper bound of 2 gives three slots, 0 to 2. The separate Count field is set to 3 to
        ' match, and the two must change together if entries are added or removed.
        ReDim xItem.ComboBoxItems.Item(2)
        xItem.ComboBoxItems.Count = 3
        xItem.ComboBoxItems.Item(0).DisplayName = "This object and sub objects"
        xItem.ComboBoxItems.Item(0).Switch = "T"
        xItem.ComboBoxItems.Item(1).DisplayName = "Sub objects only"
        xItem.ComboBoxItems.Item(1).Switch = "S"
        xItem.ComboBoxItems.Item(2).DisplayName = "Propagate inheritable permissions one level only"
        xItem.ComboBoxItems.Item(2).Switch = "P"
        xItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' This flag is set on exactly the items whose switch ends in a colon: /I:, /P:, /domain:,
        ' /user: and /passwd:. No other item sets it.
        xItem.ConcatenateTextValueToPrevText = True
        xItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        xItem.SyntaxPosition = syntaxLevel
        ReDim Preserve xDat.Item(xIndex)
        xDat.Item(xIndex) = xItem
        '2
        xItem = InitializeMyCommandItem()
        xIndex += 1
        syntaxLevel += 1
        xItem.Index = xIndex
        xItem.DisplayName = "Replace Current Access On Object (not edit)"
        xItem.Switch = "/N"
        ' Checkbox items carry only a switch. They have no text or combo value, unlike the TextBox
        ' and TextAndComboBox items.
        xItem.InputControlType = InputControlTypeEnum.CheckBox
        xItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        xItem.SyntaxPosition = syntaxLevel
        ReDim Preserve xDat.Item(xIndex)
        xDat.Item(xIndex) = xItem
        '3
        xItem = InitializeMyCommandItem()
        xIndex += 1
        syntaxLevel += 1
        xItem.Index = xIndex
        xItem.DisplayName = "Mark Object As Protected"
        xItem.Switch = "/P:"
        ' Upper bound 1 gives two slots for Yes and No, matching the Count of 2 set next.
        ReDim xItem.ComboBoxItems.Item(1)
        xItem.ComboBoxItems.Count = 2
        xItem.ComboBoxItems.Item(0).DisplayName = "Yes"
        xItem.ComboBoxItems.Item(0).Switch = "Y"
        xItem.ComboBoxItems.Item(1).DisplayName = "No"
        xItem.ComboBoxItems.Item(1).Switch = "N"
        xItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        xItem.ConcatenateTextValueToPrevText = True
        xItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        xItem.SyntaxPosition = syntaxLevel
        ReDim Preserve xDat.Item(xIndex)
        xDat.Item(xIndex) = xItem
        '4
        xItem = InitializeMyCommandItem()
        xIndex += 1
        syntaxLevel += 1
        xItem.Index = xIndex
        xItem.DisplayName = "Grant Permission(s) To Group(s)/User(s)"
        xItem.Switch = "/G"
        ' The grant, remove and deny items take free text in a TextBox and have no combo list.
        xItem.InputControlType = InputControlTypeEnum.TextBox
        xItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        xItem.SyntaxPosition = syntaxLevel
        ReDim Preserve xDat.Item(xIndex)
        xDat.Item(xIndex) = xItem
        '5
        xItem = InitializeMyCommandItem()
        xIndex += 1
        syntaxLevel += 1
        xItem.Index = xIndex
        xItem.DisplayName = "Remove All Permissions For Group(s)/User(s)"
        xItem.Switch = "/R"
        xItem.InputControlType = InputControlTypeEnum.TextBox
        xItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        xItem.SyntaxPosition = syntaxLevel
        ReDim Preserve xDat.Item(xIndex)
        xDat.Item(xIndex) = xItem
        '6
        xItem = InitializeMyCommandItem()
        xIndex += 1
        syntaxLevel += 1
        xItem.Index = xIndex
        xItem.DisplayName = "Deny Specified Permissions To Group(s)/User(s)"
        xItem.Switch = "/D"
        xItem.InputControlType = InputControlTypeEnum.TextBox
        xItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        xItem.SyntaxPosition = syntaxLevel
        ReDim Preserve xDat.Item(xIndex)
        xDat.Item(xIndex) = xItem
        '7
        xItem = InitializeMyCommandItem()
        xIndex += 1
        syntaxLevel += 1
        xItem.Index = xIndex
        xItem.DisplayName = "Restore Default Object Security"
        xItem.Switch = "/S"
        xItem.InputControlType = InputControlTypeEnum.CheckBox
        ' Background colours split the items into bands: items 0 to 6 and 13 to 16 use group 1,
        ' items 7 to 9 use group 2, items 10 to 12 use group 3, and Help uses its own colour.
        xItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        xItem.SyntaxPosition = syntaxLevel
        ReDim Preserve xDat.Item(xIndex)
        xDat.Item(xIndex) = xItem
        '8
        xItem = InitializeMyCommandItem()
        xIndex += 1
        syntaxLevel += 1
        xItem.Index = xIndex
        xItem.DisplayName = "Restore Default Security On Tree Of Objects"
        xItem.Switch = "/T"
        xItem.InputControlType = InputControlTypeEnum.CheckBox
        xItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        xItem.SyntaxPosition = syntaxLevel
        ReDim Preserve xDat.Item(xIndex)
        xDat.Item(xIndex) = xItem
        '9
        xItem = InitializeMyCommandItem()
        xIndex += 1
        syntaxLevel += 1
        xItem.Index = xIndex
        xItem.DisplayName = "Display Ownership & Auditing Information"
        xItem.Switch = "/A"
        xItem.InputControlType = InputControlTypeEnum.CheckBox
        xItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        xItem.SyntaxPosition = syntaxLevel
        ReDim Preserve xDat.Item(xIndex)
        xDat.Item(xIndex) = xItem
        '10
        xItem = InitializeMyCommandItem()
        xIndex += 1
        syntaxLevel += 1
        xItem.Index = xIndex
        xItem.DisplayName = "Restore object's DACL to default"
        xItem.Switch = "/resetdefaultdacl"
        xItem.InputControlType = InputControlTypeEnum.CheckBox
        ' The three group-3 items, reset DACL, reset SACL and take ownership, use long word
        ' switches instead of the single-letter switches above.
        xItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        xItem.SyntaxPosition = syntaxLevel
        ReDim Preserve xDat.Item(xIndex)
        xDat.Item(xIndex) = xItem
        '11
        xItem = InitializeMyCommandItem()
        xIndex += 1
        syntaxLevel += 1
        xItem.Index = xIndex
        xItem.DisplayName = "Restore object's SACL to default"
        xItem.Switch = "/resetdefaultsacl"
        xItem.InputControlType = InputControlTypeEnum.CheckBox
        xItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        xItem.SyntaxPosition = syntaxLevel
        ReDim Preserve xDat.Item(xIndex)
        xDat.Item(xIndex) = xItem
        '12
        xItem = InitializeMyCommandItem()
        xIndex += 1
        syntaxLevel += 1
        xItem.Index = xIndex
        xItem.DisplayName = "Take ownership of object"
        xItem.Switch = "/takeownership"
        xItem.InputControlType = InputControlTypeEnum.CheckBox
        xItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        xItem.SyntaxPosition = syntaxLevel
        ReDim Preserve xDat.Item(xIndex)
        xDat.Item(xIndex) = xItem
        '13
        xItem = InitializeMyCommandItem()
        xIndex += 1
        syntaxLevel += 1
        xItem.Index = xIndex
        xItem.DisplayName = "LDAP server Connection account domain name"
        xItem.Switch = "/domain:"
        xItem.InputControlType = InputControlTypeEnum.TextBox
        xItem.ConcatenateTextValueToPrevText = True
        xItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        xItem.SyntaxPosition = syntaxLevel
        ReDim Preserve xDat.Item(xIndex)
        xDat.Item(xIndex) = xItem
        '14
        xItem = InitializeMyCommandItem()
        xIndex += 1
        syntaxLevel += 1
        xItem.Index = xIndex
        xItem.DisplayName = "LDAP server Connection account user name"
        xItem.Switch = "/user:"
        xItem.InputControlType = InputControlTypeEnum.TextBox
        xItem.ConcatenateTextValueToPrevText = True
        xItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        xItem.SyntaxPosition = syntaxLevel
        ReDim Preserve xDat.Item(xIndex)
        xDat.Item(xIndex) = xItem
        '15
        xItem = InitializeMyCommandItem()
        xIndex += 1
        syntaxLevel += 1
        xItem.Index = xIndex
        xItem.DisplayName = "LDAP server Connection account password"
        xItem.Switch = "/passwd:"
        xItem.InputControlType = InputControlTypeEnum.TextBox
        ' This is the only item flagged as a password.
        xItem.IsPassword = True
        xItem.ConcatenateTextValueToPrevText = True
        xItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        xItem.SyntaxPosition = syntaxLevel
        ReDim Preserve xDat.Item(xIndex)
        xDat.Item(xIndex) = xItem
        '16
        xItem = InitializeMyCommandItem()
        xIndex += 1
        syntaxLevel += 1
        xItem.Index = xIndex
        xItem.DisplayName = "Bind to server using LDAP simple bind"
        ' The switch string is stored with a trailing space, unlike every other switch here.
        xItem.Switch = "/simple "
        xItem.InputControlType = InputControlTypeEnum.CheckBox
        xItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        xItem.SyntaxPosition = syntaxLevel
        ReDim Preserve xDat.Item(xIndex)
        xDat.Item(xIndex) = xItem
        '17
        Dim helpItem As New MyCommandItem()
        xIndex += 1
        syntaxLevel += 1
        helpItem.Index = xIndex
        helpItem.DisplayName = "Help"
        helpItem.Switch = "/?"
        ' Help is the only item that runs on double-click and the only one marked as a help item.
        helpItem.ExecuteOnDBLClick = True
        helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True
        helpItem.SyntaxPosition = syntaxLevel
        ReDim Preserve xDat.Item(xIndex)
        xDat.Item(xIndex) = helpItem

        ' Count is derived from the last index used: 17 + 1 = 18 items, matching the array length.
        xDat.Count = xIndex + 1
        Return xDat
    End Function
End Module
