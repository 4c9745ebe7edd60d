''' <summary>
''' Builds the option list for the RSM rename command screen: a required object-type drop-down, two
''' required object identifier text boxes that name each other as exclusive, a required new name, an
''' optional new description, a display-only-GUIDs check box and a help entry. Entries are appended
''' in order, and each one grows the result's Item array by one. The array index and syntax position
''' therefore advance together, and Count is set from the final index.
''' </summary>
Module RSM_Rename

    Public Function InitializeRSMRenameData() As MyCommandItemCollection


        ' The function name acts as the result variable; its fields are set in place and the
        ' filled collection is returned when the function ends.
        InitializeRSMRenameData.ExtractDataOfSelectedItemOnly = False
        InitializeRSMRenameData.IsEndOfBranch = True
        InitializeRSMRenameData.CurrentlySelectedItemIndex = -1
        Dim o As New MyCommandItem
        Dim i As Integer = -1
        ' j starts at 2 so the first entry gets syntax position 3; both counters rise by one per
        ' entry, so each entry's SyntaxPosition is its Index plus 3.
        Dim j As Integer = 2

        '/t Requires a valid CX object type.
        o = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        o.Index = i
        o.DisplayName = "Object Type"
        o.Switch = "/t"
        o.IsRequired = True
        o.InputControlType = InputControlTypeEnum.ComboBox
        ' The drop-down list is rebuilt outright: ReDim to upper bound 14 gives 15 slots (indices
        ' 0 to 14), and Count is set to 15 by hand. Adding a choice means raising both numbers
        ' together.
        Erase o.ComboBoxItems.Item
        ReDim o.ComboBoxItems.Item(14)
        o.ComboBoxItems.Count = 15
        ' Each choice pairs a label with a lowercase token in Switch, e.g. "Drive Type" maps to
        ' drive_type. Labels and tokens are written separately, so changing one does not change
        ' the other.
        o.ComboBoxItems.Item(0).DisplayName = "Changer"
        o.ComboBoxItems.Item(0).Switch = "changer"
        o.ComboBoxItems.Item(1).DisplayName = "Computer"
        o.ComboBoxItems.Item(1).Switch = "computer"
        o.ComboBoxItems.Item(2).DisplayName = "Drive"
        o.ComboBoxItems.Item(2).Switch = "drive"
        o.ComboBoxItems.Item(3).DisplayName = "Drive Type"
        o.ComboBoxItems.Item(3).Switch = "drive_type"
        o.ComboBoxItems.Item(4).DisplayName = "IEDoor"
        o.ComboBoxItems.Item(4).Switch = "iedoor"
        o.ComboBoxItems.Item(5).DisplayName = "IEPort"
        o.ComboBoxItems.Item(5).Switch = "ieport"
        o.ComboBoxItems.Item(6).DisplayName = "Library"
        o.ComboBoxItems.Item(6).Switch = "library"
        o.ComboBoxItems.Item(7).DisplayName = "Library Request"
        o.ComboBoxItems.Item(7).Switch = "librequest"
        o.ComboBoxItems.Item(8).DisplayName = "Logical Media"
        o.ComboBoxItems.Item(8).Switch = "logical_media"
        o.ComboBoxItems.Item(9).DisplayName = "Media Pool"
        o.ComboBoxItems.Item(9).Switch = "media_pool"
        o.ComboBoxItems.Item(10).DisplayName = "Media Type"
        o.ComboBoxItems.Item(10).Switch = "media_type"
        o.ComboBoxItems.Item(11).DisplayName = "OPRequest"
        o.ComboBoxItems.Item(11).Switch = "oprequest"
        o.ComboBoxItems.Item(12).DisplayName = "Partition"
        o.ComboBoxItems.Item(12).Switch = "partition"
        o.ComboBoxItems.Item(13).DisplayName = "Physical Media"
        o.ComboBoxItems.Item(13).Switch = "physical_media"
        o.ComboBoxItems.Item(14).DisplayName = "StorageSlot"
        o.ComboBoxItems.Item(14).Switch = "storageslot"
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        o.SyntaxPosition = j
        ReDim Preserve InitializeRSMRenameData.Item(i)
        InitializeRSMRenameData.Item(i) = o

        '/f Object ID. Requires a valid friendly name.
        o = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        o.Index = i
        o.DisplayName = "Object ID (FriendlyName)"
        o.Switch = "/f"
        ' The /f and /g entries point at each other: this list holds /g and the GUID entry's list
        ' holds /f, each written with a trailing "-". Both entries are also marked required.
        o.ExclusiveList = "/g-"
        o.IsRequired = True
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = j
        ReDim Preserve InitializeRSMRenameData.Item(i)
        InitializeRSMRenameData.Item(i) = o

        '/g Object ID. Requires a valid GUID.
        o = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        o.Index = i
        o.DisplayName = "Object ID (GUID)"
        o.Switch = "/g"
        o.ExclusiveList = "/f-"
        o.IsRequired = True
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = j
        ReDim Preserve InitializeRSMRenameData.Item(i)
        InitializeRSMRenameData.Item(i) = o

        '/n Specifies the requested object's friendly new name.
        o = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        o.Index = i
        o.DisplayName = "New Name"
        o.Switch = "/n"
        o.IsRequired = True
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        o.SyntaxPosition = j
        ReDim Preserve InitializeRSMRenameData.Item(i)
        InitializeRSMRenameData.Item(i) = o

        '/d Specifies the requested media's new description
        o = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        o.Index = i
        o.DisplayName = "New Description"
        o.Switch = "/d"
        ' /d is the only text entry in this list without an IsRequired flag.
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        o.SyntaxPosition = j
        ReDim Preserve InitializeRSMRenameData.Item(i)
        InitializeRSMRenameData.Item(i) = o

        ' Display Only GUIDs
        o = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        o.Index = i
        o.DisplayName = "Display Only GUIDs"
        o.Switch = "/b"
        ' Only this check box sets ExemptFromExclusiveToAll; no entry in this list sets
        ' ExclusiveToAll.
        o.ExemptFromExclusiveToAll = True
        o.InputControlType = InputControlTypeEnum.CheckBox
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        o.SyntaxPosition = j
        ReDim Preserve InitializeRSMRenameData.Item(i)
        InitializeRSMRenameData.Item(i) = o

        ' Help Data
        Dim uItem As New MyCommandItem
        i = i + 1
        j = j + 1
        uItem.Index = i
        uItem.DisplayName = "Help"
        uItem.Switch = "/?"
        uItem.ExecuteOnDBLClick = True
        uItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        uItem.IsHelpItem = True
        uItem.SyntaxPosition = j
        ReDim Preserve InitializeRSMRenameData.Item(i)
        InitializeRSMRenameData.Item(i) = uItem

        ' Seven entries end with i at 6, so Count is 7 and the last syntax position is 9.
        InitializeRSMRenameData.Count = i + 1

    End Function

End Module
