''' <summary>
''' Builds the option list for the RSM view command screen: a required object-type drop-down with
''' sixteen choices, an optional container GUID text box, an optional UI-type drop-down, three
''' display check boxes and a help entry. Entries are appended one by one to the result's Item
''' array, which grows a slot at a time. Index and SyntaxPosition advance together, and Count is set
''' from the final index.
''' </summary>
Module RSM_View

    Public Function InitializeRSMViewData() As MyCommandItemCollection

        InitializeRSMViewData.ExtractDataOfSelectedItemOnly = False
        InitializeRSMViewData.IsEndOfBranch = True
        InitializeRSMViewData.CurrentlySelectedItemIndex = -1
        Dim o As New MyCommandItem
        Dim i As Integer = -1
        ' j starts at 2, so the object type gets syntax position 3 and the help entry, seventh in
        ' the list, gets 9.
        Dim j As Integer = 2

        '/t Specifies the CXObject type. Requires a CXObject type.
        o = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        o.Index = i
        o.DisplayName = "Object Type"
        o.Switch = "/t"
        o.IsRequired = True
        o.InputControlType = InputControlTypeEnum.ComboBox
        Erase o.ComboBoxItems.Item
        ' Upper bound 15 gives sixteen slots, so Count is set to 16 by hand to match. The first
        ' fifteen choices match the rename screen's list in the same order, and index 15 adds
        ' ui_destination.
        ReDim o.ComboBoxItems.Item(15)
        o.ComboBoxItems.Count = 16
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
        o.ComboBoxItems.Item(15).DisplayName = "UI Destination"
        o.ComboBoxItems.Item(15).Switch = "ui_destination"
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = j
        ReDim Preserve InitializeRSMViewData.Item(i)
        InitializeRSMViewData.Item(i) = o

        '/cg Specifies the GUID for the computer that owns the database to query.
        '/cf Specifies the name of the computer that owns the database to query.
        '/lg Specifies the GUID of the library that owns the objects.
        '/lf Specifies the name of the library that owns the objects.
        o = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        o.Index = i
        o.DisplayName = "Container ID (GUID)"
        ' The container entry is set up with the /cg switch alone and carries neither an
        ' IsRequired flag nor an ExclusiveList.
        o.Switch = "/cg"
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = j
        ReDim Preserve InitializeRSMViewData.Item(i)
        InitializeRSMViewData.Item(i) = o

        '/u Specifies the type of UI messages to view.
        o = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        o.Index = i
        o.DisplayName = "UI Type"
        ' This UI type uses /u and is not required, though it offers the same three choices and
        ' tokens (info, req, err) as the required /t list on the UI screen.
        o.Switch = "/u"
        o.InputControlType = InputControlTypeEnum.ComboBox
        Erase o.ComboBoxItems.Item
        ' ReDim to upper bound 2 yields three slots, which the Count of 3 must match.
        ReDim o.ComboBoxItems.Item(2)
        o.ComboBoxItems.Count = 3
        o.ComboBoxItems.Item(0).DisplayName = "UI messages that are informational in nature."
        o.ComboBoxItems.Item(0).Switch = "info"
        o.ComboBoxItems.Item(1).DisplayName = "UI messages that are requesting in nature."
        o.ComboBoxItems.Item(1).Switch = "req"
        o.ComboBoxItems.Item(2).DisplayName = "UI messages that convey error information."
        o.ComboBoxItems.Item(2).Switch = "err"
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = j
        ReDim Preserve InitializeRSMViewData.Item(i)
        InitializeRSMViewData.Item(i) = o

        ' Display GUIDs And Friendly Names
        o = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        o.Index = i
        o.DisplayName = "Display GUIDs And Friendly Names"
        ' The CheckBox entries do not set ConcatenateTextValueToPrevText, unlike the text and
        ' drop-down entries above.
        o.Switch = "/guiddisplay"
        o.InputControlType = InputControlTypeEnum.CheckBox
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        o.SyntaxPosition = j
        ReDim Preserve InitializeRSMViewData.Item(i)
        InitializeRSMViewData.Item(i) = o

        ' Display Description With FriendlyName
        o = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        o.Index = i
        o.DisplayName = "Display Description With Friendly Name"
        o.Switch = "/desc"
        o.InputControlType = InputControlTypeEnum.CheckBox
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        o.SyntaxPosition = j
        ReDim Preserve InitializeRSMViewData.Item(i)
        InitializeRSMViewData.Item(i) = o

        ' Display Only GUIDs
        o = InitializeMyCommandItem()
        i = i + 1
        j = j + 1
        o.Index = i
        o.DisplayName = "Display Only GUIDs"
        o.Switch = "/b"
        ' Unlike the rename and UI screens, this /b entry does not set ExemptFromExclusiveToAll,
        ' and no entry in this list sets ExclusiveToAll.
        o.InputControlType = InputControlTypeEnum.CheckBox
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        o.SyntaxPosition = j
        ReDim Preserve InitializeRSMViewData.Item(i)
        ' Assigning after the ReDim Preserve keeps the earlier six entries and fills the new last
        ' slot.
        InitializeRSMViewData.Item(i) = o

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
        ReDim Preserve InitializeRSMViewData.Item(i)
        InitializeRSMViewData.Item(i) = uItem

        ' Seven entries leave i at 6, so Count is 7, one more than the last index.
        InitializeRSMViewData.Count = i + 1

    End Function


End Module
