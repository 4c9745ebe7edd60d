' Builds and returns the option list for the device-setting command as one leaf collection:
' thirteen options plus a help entry, each with switch text, input control, colour and syntax
' position. Every option follows one pattern: take a fresh item, bump the item index and the local
' position, fill the fields, then grow the Item array by one slot with ReDim Preserve and store
' the item. The shared globalNextSyntaxPosition_ counter is advanced once on entry, and the
' per-option positions are counted in a local copy. Help goes last and Count is set from its
' index, keeping Count, the array length and each Index in step.
Option Strict Off
Option Explicit On

Module WdsUtil_Set_Device


    ''' <summary>
    ''' The only shared value written directly in this function is globalNextSyntaxPosition_,
    ''' advanced by one. A second call made right after the first therefore returns positions one
    ''' higher everywhere except the fixed 2 and 3.
    ''' </summary>
    Function InitializeWdsUtilSetDeviceData() As MyCommandItemCollection
        Dim tmpItem As MyCommandItem
        Dim MyCommandItemCollection As MyCommandItemCollection
        ' This collection is not a branch of alternatives: its items have no
        ' SubCommandsCollection. The image collection, by contrast, sets
        ' ExtractDataOfSelectedItemOnly True and hangs a sub-collection off each item.
        MyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollection.IsEndOfBranch = True
        ' Starts below the first valid index, 0.
        MyCommandItemCollection.CurrentlySelectedItemIndex = -1


        ' Starts at -1 so the increment before each option yields indices 0, 1, 2 and so on; after
        ' the last append it holds the help item's index, 13.
        Dim tmpItemCountIndex As Integer = -1


        ' Moved by one per call however many options follow; the local position below is never
        ' written back to it.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1

        ' Worked positions: with the global counter at 4 on entry it is now 5. The counter passes
        ' 6 and 7 on the two flags, then /device gets 8, /id 9, and so on up to /domain 17,
        ' /resetaccount 18 and help 19.
        Dim nextSyntaxPos As Integer = globalNextSyntaxPosition_
        ' A fresh item for each option, so no field set on the previous one carries into the next.
        tmpItem = InitializeMyCommandItem()
        tmpItemCountIndex = tmpItemCountIndex + 1
        ' The local position advances here too, even though /progress uses a fixed position below.
        nextSyntaxPos = nextSyntaxPos + 1
        '------------------------------------------------
        '/progress
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "Display progress status"
        tmpItem.Switch = "/progress"
        ' Each of the first two flags carries its own SharedValuesGroupIndex, 65 here and 66 for
        ' /verbose; /resetaccount sets none.
        tmpItem.SharedValuesGroupIndex = 65
        ' Flags (CheckBox) have no colon and no AutoQuote, and use the group 3 colour. Value
        ' options use group 1.
        tmpItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' A fixed position rather than nextSyntaxPos, as /verbose uses 3. The local counter still
        ' advances past both flags, which is why /device sits three above the incremented global
        ' value.
        tmpItem.SyntaxPosition = 2

        ' ReDim Preserve resizes to exactly tmpItemCountIndex + 1 slots and keeps earlier items,
        ' so the store on the next line must use the same index to fill the new last slot.
        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = tmpItem
        tmpItem = InitializeMyCommandItem()
        tmpItemCountIndex = tmpItemCountIndex + 1
        nextSyntaxPos = nextSyntaxPos + 1
        '------------------------------------------------
        '/verbose
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "Display verbose output"
        tmpItem.Switch = "/verbose"
        tmpItem.SharedValuesGroupIndex = 66
        tmpItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        tmpItem.SyntaxPosition = 3

        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = tmpItem
        tmpItem = InitializeMyCommandItem()
        tmpItemCountIndex = tmpItemCountIndex + 1
        nextSyntaxPos = nextSyntaxPos + 1

        '------------------------------------------------
        '/device
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "Device name"
        tmpItem.Switch = "/device:"
        tmpItem.InputControlType = InputControlTypeEnum.TextBox
        ' The only option in this list marked IsRequired.
        tmpItem.IsRequired = True
        ' The text options here all set AutoQuote and ConcatenateTextValueToPrevText; the flags
        ' set neither, and the two combo options set only the second.
        tmpItem.AutoQuote = True
        tmpItem.ConcatenateTextValueToPrevText = True
        tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpItem.SyntaxPosition = nextSyntaxPos

        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = tmpItem
        tmpItem = InitializeMyCommandItem()
        tmpItemCountIndex = tmpItemCountIndex + 1
        nextSyntaxPos = nextSyntaxPos + 1
        '------------------------------------------------
        '/id
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "UUID/ GUID / MAC Address of computer"
        tmpItem.Switch = "/id:"
        tmpItem.InputControlType = InputControlTypeEnum.TextBox
        tmpItem.AutoQuote = True
        tmpItem.ConcatenateTextValueToPrevText = True
        tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpItem.SyntaxPosition = nextSyntaxPos

        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = tmpItem
        tmpItem = InitializeMyCommandItem()
        tmpItemCountIndex = tmpItemCountIndex + 1
        nextSyntaxPos = nextSyntaxPos + 1
        '------------------------------------------------
        '/referralserver
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "Referral Server name "
        tmpItem.Switch = "/referralserver:"
        tmpItem.InputControlType = InputControlTypeEnum.TextBox
        tmpItem.AutoQuote = True
        tmpItem.ConcatenateTextValueToPrevText = True
        tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpItem.SyntaxPosition = nextSyntaxPos

        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = tmpItem
        tmpItem = InitializeMyCommandItem()
        tmpItemCountIndex = tmpItemCountIndex + 1
        nextSyntaxPos = nextSyntaxPos + 1

        '------------------------------------------------
        '/bootprogram
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "Boot Program Relative path "
        tmpItem.Switch = "/bootprogram:"
        tmpItem.InputControlType = InputControlTypeEnum.TextBox
        ' A file-open browser is attached here, as on /wdsclientunattend and /bootimagepath; the
        ' other text options get none except /user.
        tmpItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        tmpItem.AutoQuote = True
        tmpItem.ConcatenateTextValueToPrevText = True
        tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpItem.SyntaxPosition = nextSyntaxPos

        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = tmpItem
        tmpItem = InitializeMyCommandItem()
        tmpItemCountIndex = tmpItemCountIndex + 1
        nextSyntaxPos = nextSyntaxPos + 1

        '------------------------------------------------
        '/wdsclientunattend
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "WDS Client Unattend installation file Relative path"
        tmpItem.Switch = "/wdsclientunattend:"
        tmpItem.InputControlType = InputControlTypeEnum.TextBox
        tmpItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        tmpItem.AutoQuote = True
        tmpItem.ConcatenateTextValueToPrevText = True
        tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpItem.SyntaxPosition = nextSyntaxPos

        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = tmpItem
        tmpItem = InitializeMyCommandItem()
        tmpItemCountIndex = tmpItemCountIndex + 1
        nextSyntaxPos = nextSyntaxPos + 1

        '------------------------------------------------
        '/user 
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "user having rights to join the device to domain ('Domain\User' / 'User@Domain')"
        tmpItem.Switch = "/user:"
        tmpItem.InputControlType = InputControlTypeEnum.TextBox
        ' The Users browse type appears only here.
        tmpItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        tmpItem.AutoQuote = True
        tmpItem.ConcatenateTextValueToPrevText = True
        tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpItem.SyntaxPosition = nextSyntaxPos

        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = tmpItem
        tmpItem = InitializeMyCommandItem()
        tmpItemCountIndex = tmpItemCountIndex + 1
        nextSyntaxPos = nextSyntaxPos + 1

        '------------------------------------------------
        '/joinrights 
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "type of joining rights to be assigned to user "
        tmpItem.Switch = "/joinrights:"
        tmpItem.InputControlType = InputControlTypeEnum.ComboBox
        ' Called with (True, True) once before each combo list's entries. Each entry then takes
        ' its index argument from its own IncrementComboIndex(False, False) call, evaluated in
        ' line order, so reordering the SetComboBoxData lines reorders the indices they receive.
        IncrementComboIndex(True, True)
        ' Each entry pairs a long descriptive label with a short token, here joinonly or full.
        SetComboBoxData(tmpItem.ComboBoxItems, "administrator must reset the account before user can join computer to domain.", "joinonly", IncrementComboIndex(False, False))
        SetComboBoxData(tmpItem.ComboBoxItems, "give full access to the user including the right to join computer to domain", "full", IncrementComboIndex(False, False))
        tmpItem.ConcatenateTextValueToPrevText = True
        tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpItem.SyntaxPosition = nextSyntaxPos

        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = tmpItem

        tmpItem = InitializeMyCommandItem()
        tmpItemCountIndex = tmpItemCountIndex + 1
        nextSyntaxPos = nextSyntaxPos + 1


        '------------------------------------------------
        '/joindomain
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "Join device to Domain during operating system installation"
        tmpItem.Switch = "/joindomain:"
        tmpItem.InputControlType = InputControlTypeEnum.ComboBox
        ' Same combo pattern as /joinrights, with labels Yes and No over the tokens yes and no.
        IncrementComboIndex(True, True)
        SetComboBoxData(tmpItem.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
        SetComboBoxData(tmpItem.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
        tmpItem.ConcatenateTextValueToPrevText = True
        tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpItem.SyntaxPosition = nextSyntaxPos

        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = tmpItem

        tmpItem = InitializeMyCommandItem()
        tmpItemCountIndex = tmpItemCountIndex + 1
        nextSyntaxPos = nextSyntaxPos + 1

        '------------------------------------------------
        '/bootimagepath
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "Boot Image Relative Path"
        tmpItem.Switch = "/bootimagepath:"
        tmpItem.InputControlType = InputControlTypeEnum.TextBox
        tmpItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        tmpItem.AutoQuote = True
        tmpItem.ConcatenateTextValueToPrevText = True
        tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpItem.SyntaxPosition = nextSyntaxPos

        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = tmpItem

        tmpItem = InitializeMyCommandItem()
        tmpItemCountIndex = tmpItemCountIndex + 1
        nextSyntaxPos = nextSyntaxPos + 1

        '------------------------------------------------
        '/domain
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "Domain to search in "
        tmpItem.Switch = "/domain:"
        tmpItem.InputControlType = InputControlTypeEnum.TextBox
        tmpItem.AutoQuote = True
        tmpItem.ConcatenateTextValueToPrevText = True
        tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpItem.SyntaxPosition = nextSyntaxPos

        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = tmpItem

        tmpItem = InitializeMyCommandItem()
        tmpItemCountIndex = tmpItemCountIndex + 1
        nextSyntaxPos = nextSyntaxPos + 1

        '------------------------------------------------
        '/resetaccount
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "Reset Account permissions "
        tmpItem.Switch = "/resetaccount"
        tmpItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' Placed among the subcommand options at nextSyntaxPos.
        tmpItem.SyntaxPosition = nextSyntaxPos


        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = tmpItem

        ' Built with New instead of InitializeMyCommandItem and given no InputControlType, unlike
        ' every option above.
        Dim helpItem As New MyCommandItem

        ' Advanced once more so help follows /resetaccount, taking index 13 and, in the worked
        ' example, position 19.
        tmpItemCountIndex = tmpItemCountIndex + 1
        nextSyntaxPos = nextSyntaxPos + 1
        '------------------------------------------------
        '/help
        '------------------------------------------------
        helpItem.Index = tmpItemCountIndex
        helpItem.DisplayName = "Help"
        helpItem.Switch = "/?"
        helpItem.ExecuteOnDBLClick = True
        helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True
        ' The help position continues the running count rather than using a fixed value, so it
        ' stays after every option.
        helpItem.SyntaxPosition = nextSyntaxPos


        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = helpItem

        ' Count is one past the last index, 14 here, matching the array length left by the last
        ' ReDim.
        MyCommandItemCollection.Count = tmpItemCountIndex + 1
        ' The function returns by assignment to its own name, handing the filled collection to the
        ' caller.
        InitializeWdsUtilSetDeviceData = MyCommandItemCollection
    End Function

End Module
