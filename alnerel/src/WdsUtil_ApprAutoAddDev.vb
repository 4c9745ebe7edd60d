' Builds the option list for a WDSUTIL command that approves pending devices, one MyCommandItem
' per switch plus a closing help item, and returns it as a MyCommandItemCollection.
' InitializeWdsUtilApprAutoAddDevData appends each item to the collection's Item array in display
' order, numbering items from 0. Most items get a syntax position from a local counter that is
' seeded from the shared globalNextSyntaxPosition_. Items with a drop-down list get their entries
' through paired IncrementComboIndex and SetComboBoxData calls, which run in the order written.
' Count is set from the last index before the collection is returned.
Imports System.IO

Module WdsUtil_ApprAutoAddDev

    'Start Code for File WDSUTIL.EXE
    Function InitializeWdsUtilApprAutoAddDevData() As MyCommandItemCollection
        Dim t As MyCommandItemCollection
        t = New MyCommandItemCollection
        t.ExtractDataOfSelectedItemOnly = False
        t.IsEndOfBranch = True 'default value
        t.CurrentlySelectedItemIndex = -1 'default value

        Dim y As MyCommandItem
        y = New MyCommandItem
        ' intItemIndex starts at -1 and is raised before each item is stored. The first item
        ' therefore gets index 0, and the Item array's upper bound always equals the last index
        ' used.
        Dim intItemIndex As Integer = -1
        Dim syntaxPosIndex As Integer
        ' The shared counter advances by exactly one per call, however many items follow, and item
        ' positions come from the local copy. Entering with globalNextSyntaxPosition_ at 10 leaves
        ' it at 11, with syntaxPosIndex also 11.
        globalNextSyntaxPosition_ += 1
        syntaxPosIndex = globalNextSyntaxPosition_

        y = InitializeMyCommandItem()

        intItemIndex += 1
        syntaxPosIndex += 1

        y.Index = intItemIndex
        y.DisplayName = "Display progress status"
        y.Switch = "/progress"
        ' Progress and verbose carry groups 65 and 66 in each command list in these files, and the
        ' server item carries 67 wherever it appears.
        y.SharedValuesGroupIndex = 65
        y.InputControlType = InputControlTypeEnum.CheckBox
        y.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' Progress and verbose take the fixed positions 2 and 3 instead of syntaxPosIndex, yet the
        ' counter still steps for them. Starting from 11, it reads 12 and 13 here, so the server
        ' item below gets 14.
        y.SyntaxPosition = 2
        ' ReDim Preserve grows the array to upper bound intItemIndex while keeping the items
        ' already stored. It gains one slot per item, so t.Item(intItemIndex) is always in range.
        ReDim Preserve t.Item(intItemIndex)
        t.Item(intItemIndex) = y

        y = InitializeMyCommandItem()

        intItemIndex += 1
        syntaxPosIndex += 1

        y.Index = intItemIndex
        y.DisplayName = "Display verbose output"
        y.Switch = "/verbose"
        y.SharedValuesGroupIndex = 66
        y.InputControlType = InputControlTypeEnum.CheckBox
        y.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        y.SyntaxPosition = 3
        ReDim Preserve t.Item(intItemIndex)
        t.Item(intItemIndex) = y

        y = InitializeMyCommandItem()

        intItemIndex += 1
        syntaxPosIndex += 1

        y.Index = intItemIndex
        y.DisplayName = "Server name "
        y.Switch = "/server:"
        y.SharedValuesGroupIndex = 67
        y.InputControlType = InputControlTypeEnum.TextBox
        y.AutoQuote = True 'default value
        ' Like every text entry in this list, the switch ends in a colon and the item is flagged
        ' to concatenate its text value to the preceding text.
        y.ConcatenateTextValueToPrevText = True
        y.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        y.SyntaxPosition = syntaxPosIndex
        ReDim Preserve t.Item(intItemIndex)
        t.Item(intItemIndex) = y

        y = InitializeMyCommandItem()

        intItemIndex += 1
        syntaxPosIndex += 1

        y.Index = intItemIndex
        y.DisplayName = "Request Id"
        y.Switch = "/requestid:"
        y.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Request Id is the only item in this list marked required.
        y.IsRequired = True
        y.AutoQuote = True 'default value
        ' This IncrementComboIndex(True, True) call runs before each item's entries, and its
        ' result is discarded. Each SetComboBoxData then takes its index argument from a further
        ' IncrementComboIndex(False, False) call, evaluated in the order the entries are added.
        IncrementComboIndex(True, True)
        ' The single entry pairs a description with the value all. The dependency string on the
        ' device name item below starts with this same switch and value.
        SetComboBoxData(y.ComboBoxItems, "approve all pending devices", "all", IncrementComboIndex(False, False))
        y.ConcatenateTextValueToPrevText = True
        y.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        y.SyntaxPosition = syntaxPosIndex
        ReDim Preserve t.Item(intItemIndex)
        t.Item(intItemIndex) = y

        y = InitializeMyCommandItem()

        intItemIndex += 1
        syntaxPosIndex += 1

        y.Index = intItemIndex
        y.DisplayName = "device name "
        y.Switch = "/machinename:"
        ' The policy text is read elsewhere; its leading part is the Request Id switch plus that
        ' item's all value.
        y.DependencyPolicies = "/requestid:all^2~0"
        y.InputControlType = InputControlTypeEnum.TextBox
        y.AutoQuote = True 'default value
        y.ConcatenateTextValueToPrevText = True
        y.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        y.SyntaxPosition = syntaxPosIndex
        ReDim Preserve t.Item(intItemIndex)
        t.Item(intItemIndex) = y

        y = InitializeMyCommandItem()

        intItemIndex += 1
        syntaxPosIndex += 1

        y.Index = intItemIndex
        y.DisplayName = "OU distinguished name "
        y.Switch = "/ou:"
        y.InputControlType = InputControlTypeEnum.TextBox
        y.AutoQuote = True 'default value
        y.ConcatenateTextValueToPrevText = True
        y.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        y.SyntaxPosition = syntaxPosIndex
        ReDim Preserve t.Item(intItemIndex)
        t.Item(intItemIndex) = y

        y = InitializeMyCommandItem()

        intItemIndex += 1
        syntaxPosIndex += 1

        y.Index = intItemIndex
        y.DisplayName = "user having rights to join the device to domain (Domain\User /User@Domain)"
        y.Switch = "/user:"
        y.InputControlType = InputControlTypeEnum.TextBox
        y.AutoQuote = True 'default value
        y.ConcatenateTextValueToPrevText = True
        y.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        y.SyntaxPosition = syntaxPosIndex
        ReDim Preserve t.Item(intItemIndex)
        t.Item(intItemIndex) = y

        y = InitializeMyCommandItem()

        intItemIndex += 1
        syntaxPosIndex += 1

        y.Index = intItemIndex
        y.DisplayName = "type of joining rights to be assigned to user "
        y.Switch = "/joinrights:"
        y.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Unlike Request Id, this combo and the join domain one below set no AutoQuote, so they
        ' keep whatever value InitializeMyCommandItem gives.
        IncrementComboIndex(True, True)
        SetComboBoxData(y.ComboBoxItems, "administrator must reset the account before user can join computer to domain.", "JoinOnly", IncrementComboIndex(False, False))
        SetComboBoxData(y.ComboBoxItems, "give full access to the user including the right to join computer to domain", "Full", IncrementComboIndex(False, False))
        y.ConcatenateTextValueToPrevText = True
        y.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        y.SyntaxPosition = syntaxPosIndex
        ReDim Preserve t.Item(intItemIndex)
        t.Item(intItemIndex) = y

        y = InitializeMyCommandItem()

        intItemIndex += 1
        syntaxPosIndex += 1

        y.Index = intItemIndex
        y.DisplayName = "Join device to Domain during operating system installation"
        y.Switch = "/joindomain:"
        y.InputControlType = InputControlTypeEnum.TextAndComboBox
        IncrementComboIndex(True, True)
        SetComboBoxData(y.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(y.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
        y.ConcatenateTextValueToPrevText = True
        y.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        y.SyntaxPosition = syntaxPosIndex
        ReDim Preserve t.Item(intItemIndex)
        t.Item(intItemIndex) = y

        y = InitializeMyCommandItem()

        intItemIndex += 1
        syntaxPosIndex += 1

        y.Index = intItemIndex
        y.DisplayName = "Referral Server name"
        y.Switch = "/referralserver:"
        y.InputControlType = InputControlTypeEnum.TextBox
        y.AutoQuote = True 'default value
        y.ConcatenateTextValueToPrevText = True
        y.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        y.SyntaxPosition = syntaxPosIndex
        ReDim Preserve t.Item(intItemIndex)
        t.Item(intItemIndex) = y

        y = InitializeMyCommandItem()

        intItemIndex += 1
        syntaxPosIndex += 1

        y.Index = intItemIndex
        y.DisplayName = "Boot Program relative path"
        y.Switch = "/bootprogram:"
        y.InputControlType = InputControlTypeEnum.TextBox
        y.AutoQuote = True 'default value
        y.ConcatenateTextValueToPrevText = True
        y.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        y.SyntaxPosition = syntaxPosIndex
        ReDim Preserve t.Item(intItemIndex)
        t.Item(intItemIndex) = y

        y = InitializeMyCommandItem()

        intItemIndex += 1
        syntaxPosIndex += 1

        y.Index = intItemIndex
        y.DisplayName = "WDS Client Unattend installation file Relative path"
        y.Switch = "/wdsclientunattend:"
        y.InputControlType = InputControlTypeEnum.TextBox
        ' Both relative path items here open a FileOpen browse dialog but set no FileFilterString,
        ' unlike the source and destination items in the image conversion list.
        y.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        y.AutoQuote = True 'default value
        y.ConcatenateTextValueToPrevText = True
        y.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        y.SyntaxPosition = syntaxPosIndex
        ReDim Preserve t.Item(intItemIndex)
        t.Item(intItemIndex) = y

        y = InitializeMyCommandItem()

        intItemIndex += 1
        syntaxPosIndex += 1

        y.Index = intItemIndex
        y.DisplayName = "Boot Image Relative Path"
        y.Switch = "/bootimagepath:"
        y.InputControlType = InputControlTypeEnum.TextBox
        y.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        y.AutoQuote = True 'default value
        y.ConcatenateTextValueToPrevText = True
        y.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        y.SyntaxPosition = syntaxPosIndex
        ReDim Preserve t.Item(intItemIndex)
        t.Item(intItemIndex) = y

        Dim helpItem As MyCommandItem
        ' The help item is made with New instead of InitializeMyCommandItem, so it starts from the
        ' type's own defaults. It takes the next index and syntax position after the last option.
        helpItem = New MyCommandItem
        intItemIndex += 1
        syntaxPosIndex += 1


        helpItem.Index = intItemIndex
        helpItem.DisplayName = "Help"
        helpItem.Switch = "/?"
        helpItem.ExecuteOnDBLClick = True
        helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True
        helpItem.SyntaxPosition = syntaxPosIndex
        ReDim Preserve t.Item(intItemIndex)
        t.Item(intItemIndex) = helpItem

        ' Count is the last index plus one: thirteen options at 0 through 12 and help at 13 give
        ' 14.
        t.Count = intItemIndex + 1
        InitializeWdsUtilApprAutoAddDevData = t
    End Function
    'End Code for File WDSUTIL.EXE

End Module
