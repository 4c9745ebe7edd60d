' Builds the option list for setting a boot image: image name, server, a fixed boot image-type
' flag, architecture, file name and help, returned as one leaf collection. Options are appended
' with the same pattern as the device list: fresh item, index and local position bumped, fields
' filled, Item array grown by one slot with ReDim Preserve. globalNextSyntaxPosition_ is advanced
' once on entry and read into a local copy that numbers the options. Count ends at 6, one past the
' help item's index.
Option Strict Off
Option Explicit On

Module WdsUtil_Set_Image_BootImage


    Function InitializeWdsUtilSetImageBootImageData() As MyCommandItemCollection
        Dim tmpItem As MyCommandItem
        Dim MyCommandItemCollection As MyCommandItemCollection
        MyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollection.IsEndOfBranch = True
        ' Not a branch: no item here has a SubCommandsCollection, unlike the two items of the
        ' image branch that owns this list.
        MyCommandItemCollection.CurrentlySelectedItemIndex = -1


        Dim tmpItemCountIndex As Integer = -1

        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1

        ' Worked positions: with the counter at 5 on entry it becomes 6, so /image gets 7, /server
        ' 8, /imagetype:boot 9, /architecture 10, /filename 11 and help 12.
        Dim nextSyntaxPos As Integer = globalNextSyntaxPosition_
        tmpItem = InitializeMyCommandItem()
        tmpItemCountIndex = tmpItemCountIndex + 1
        nextSyntaxPos = nextSyntaxPos + 1

        '------------------------------------------------
        '/image
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "Image name"
        tmpItem.Switch = "/image:"
        tmpItem.InputControlType = InputControlTypeEnum.TextBox
        ' Required, as is the image-type flag below; the other options are not.
        tmpItem.IsRequired = True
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
        '/server
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "server name"
        tmpItem.Switch = "/server:"
        ' The only option in this list with a SharedValuesGroupIndex.
        tmpItem.SharedValuesGroupIndex = 67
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
        '/imagetype
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "Image Type"
        ' The switch text already includes its value. Like the other flags, it sets no AutoQuote
        ' or concatenation; it is read-only, required, and starts set in both IsChecked and
        ' IsCheckedInListview.
        tmpItem.Switch = "/imagetype:boot"
        tmpItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpItem.IsReadOnly = True
        tmpItem.IsRequired = True
        tmpItem.IsChecked = True
        tmpItem.IsCheckedInListview = True
        tmpItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        tmpItem.SyntaxPosition = nextSyntaxPos

        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = tmpItem

        tmpItem = InitializeMyCommandItem()
        tmpItemCountIndex = tmpItemCountIndex + 1
        nextSyntaxPos = nextSyntaxPos + 1

        '------------------------------------------------
        '/architecture
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "Image Architecture"
        tmpItem.Switch = "/architecture:"
        ' The policy string repeats the exact Switch text of the image-type option above, so an
        ' edit to either should be checked against the other.
        tmpItem.DependencyPolicies = "/imagetype:boot^13~2"
        tmpItem.InputControlType = InputControlTypeEnum.ComboBox
        ' Same combo pattern as the device list: one (True, True) call, then a (False, False) call
        ' per entry, in line order. The labels match the tokens except that IA64 maps to ia64.
        IncrementComboIndex(True, True)
        SetComboBoxData(tmpItem.ComboBoxItems, "x86", "x86", IncrementComboIndex(False, False))
        SetComboBoxData(tmpItem.ComboBoxItems, "IA64", "ia64", IncrementComboIndex(False, False))
        SetComboBoxData(tmpItem.ComboBoxItems, "x64", "x64", IncrementComboIndex(False, False))
        tmpItem.ConcatenateTextValueToPrevText = True
        tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpItem.SyntaxPosition = nextSyntaxPos

        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = tmpItem

        tmpItem = InitializeMyCommandItem()
        tmpItemCountIndex = tmpItemCountIndex + 1
        nextSyntaxPos = nextSyntaxPos + 1

        '------------------------------------------------
        '/filename
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "image file name"
        tmpItem.Switch = "/filename:"
        tmpItem.InputControlType = InputControlTypeEnum.TextBox
        ' The only option in this list with a file-open browser.
        tmpItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        tmpItem.AutoQuote = True
        tmpItem.ConcatenateTextValueToPrevText = True
        tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpItem.SyntaxPosition = nextSyntaxPos

        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = tmpItem

        ' Help is built with New rather than InitializeMyCommandItem and has no InputControlType.
        Dim helpItem As New MyCommandItem

        tmpItemCountIndex = tmpItemCountIndex + 1
        ' One last advance gives help index 5 and, in the example, position 12.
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
        helpItem.SyntaxPosition = nextSyntaxPos


        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = helpItem

        ' Six items in all, matching the array length after the last ReDim.
        MyCommandItemCollection.Count = tmpItemCountIndex + 1
        InitializeWdsUtilSetImageBootImageData = MyCommandItemCollection
    End Function

End Module
