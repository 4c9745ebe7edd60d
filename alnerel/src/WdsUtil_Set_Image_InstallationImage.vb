Option Strict Off
Option Explicit On

''' <summary>
''' Options for set image when the install image branch is chosen.
''' </summary>
Module WdsUtil_Set_Image_InstallationImage


    ''' <summary>
    ''' Leaf list of 12 items with help last. As in the boot image list, /image sits two positions
    ''' past the branch.
    ''' </summary>
    Function InitializeWdsUtilSetImageInstallationImageData() As MyCommandItemCollection
        ' tmpItem is reassigned from InitializeMyCommandItem before each option is filled in, so
        ' each option's fields are set on what that function returns, not on the previous option's
        ' values.
        Dim tmpItem As MyCommandItem
        ' Fields are set with no New, so each call starts from an empty Item array.
        Dim MyCommandItemCollection As MyCommandItemCollection
        MyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollection.IsEndOfBranch = True
        ' -1 lies outside the zero-based Item array, so the list starts with no item selected.
        MyCommandItemCollection.CurrentlySelectedItemIndex = -1


        ' Starting at -1 lets the increment before each item give slot 0 first. The same counter
        ' sets both Index and the ReDim upper bound, so each item's Index equals its array slot.
        Dim tmpItemCountIndex As Integer = -1

        ' This relies on the caller resetting globalNextSyntaxPosition_ to the branch position.
        ' For example, entering at 4 gives /image 6, /enabled 14 and help 17.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1


        ' Per-item positions advance only on this local copy. The global is raised just once
        ' above, so after the call it holds the branch position plus one, not the help position.
        Dim nextSyntaxPos As Integer = globalNextSyntaxPosition_
        tmpItem = InitializeMyCommandItem()
        tmpItemCountIndex = tmpItemCountIndex + 1
        ' Raised before use, so /image takes the global plus one. Entering at 4, the global
        ' becomes 5 and /image gets 6.
        nextSyntaxPos = nextSyntaxPos + 1

        '------------------------------------------------
        '/image
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "Image name"
        tmpItem.Switch = "/image:"
        tmpItem.InputControlType = InputControlTypeEnum.TextBox
        ' /image and the preset /imagetype below are the only required options.
        tmpItem.IsRequired = True
        tmpItem.AutoQuote = True
        tmpItem.ConcatenateTextValueToPrevText = True
        tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpItem.SyntaxPosition = nextSyntaxPos

        ' ReDim Preserve grows the array to tmpItemCountIndex + 1 entries and keeps the items
        ' already stored, so the list grows by one entry per option, in the order they are added.
        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = tmpItem

        tmpItem = InitializeMyCommandItem()
        tmpItemCountIndex = tmpItemCountIndex + 1
        ' Entering at 4, /server gets position 7, right after /image.
        nextSyntaxPos = nextSyntaxPos + 1
        '------------------------------------------------
        '/server
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "server name"
        tmpItem.Switch = "/server:"
        ' Group 67 is shared with /server in the boot image list, so change both together.
        tmpItem.SharedValuesGroupIndex = 67
        ' A plain text box with no browse dialog, unlike /filename and /unattendfile.
        tmpItem.InputControlType = InputControlTypeEnum.TextBox
        tmpItem.AutoQuote = True
        tmpItem.ConcatenateTextValueToPrevText = True
        tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpItem.SyntaxPosition = nextSyntaxPos

        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = tmpItem

        tmpItem = InitializeMyCommandItem()
        tmpItemCountIndex = tmpItemCountIndex + 1
        ' Entering at 4, /imagetype gets position 8.
        nextSyntaxPos = nextSyntaxPos + 1
        '------------------------------------------------
        '/imagetype
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "Image Type"
        ' The type is fixed in the switch text and forced on, which limits this list to install
        ' images.
        tmpItem.Switch = "/imagetype:install"
        tmpItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpItem.IsReadOnly = True
        tmpItem.IsRequired = True
        tmpItem.IsChecked = True
        tmpItem.IsCheckedInListview = True
        ' The group 3 colour sets this fixed item apart. Every other option in this list uses the
        ' group 1 colour, and help has its own.
        tmpItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        tmpItem.SyntaxPosition = nextSyntaxPos

        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = tmpItem

        tmpItem = InitializeMyCommandItem()
        tmpItemCountIndex = tmpItemCountIndex + 1
        ' Entering at 4, /imagegroup gets position 9.
        nextSyntaxPos = nextSyntaxPos + 1

        '------------------------------------------------
        '/imagegroup
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "Image Group name "
        tmpItem.Switch = "/imagegroup:"
        tmpItem.InputControlType = InputControlTypeEnum.TextBox
        tmpItem.AutoQuote = True
        tmpItem.ConcatenateTextValueToPrevText = True
        tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpItem.SyntaxPosition = nextSyntaxPos

        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = tmpItem

        tmpItem = InitializeMyCommandItem()
        tmpItemCountIndex = tmpItemCountIndex + 1
        ' Entering at 4, /filename gets 10. That matches /filename in the boot image list, where
        ' /architecture fills the slot that /imagegroup takes here.
        nextSyntaxPos = nextSyntaxPos + 1
        '------------------------------------------------
        '/filename
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "image file name"
        tmpItem.Switch = "/filename:"
        tmpItem.InputControlType = InputControlTypeEnum.TextBox
        ' The FileOpen browse setting also appears on /unattendfile, so these are the two options
        ' here whose text box offers a file dialog.
        tmpItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        tmpItem.AutoQuote = True
        tmpItem.ConcatenateTextValueToPrevText = True
        tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpItem.SyntaxPosition = nextSyntaxPos

        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = tmpItem
        ' Entering at 4, /name gets 11, /description 12 and /userfilter 13. Only the boot image
        ' list stops earlier, at help 11.
        tmpItem = InitializeMyCommandItem()
        tmpItemCountIndex = tmpItemCountIndex + 1
        nextSyntaxPos = nextSyntaxPos + 1

        '------------------------------------------------
        '/name
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "Image display name"
        tmpItem.Switch = "/name:"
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
        '/description
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        ' /name and /description differ only in label and switch. Both are optional quoted text
        ' with the same colour group.
        tmpItem.DisplayName = "Image description"
        tmpItem.Switch = "/description:"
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
        '/userfilter
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        ' The value is free text with AutoQuote on. Nothing in this list checks that it is a
        ' well-formed SDDL string.
        tmpItem.DisplayName = "user filter string (SDDL) "
        tmpItem.Switch = "/userfilter:"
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
        '/enabled
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "image is enabled"
        tmpItem.Switch = "/enabled:"
        ' This is a ComboBox with no IncrementComboIndex calls, because its choice list is
        ' assigned whole rather than built with SetComboBoxData as in the boot image /architecture
        ' option.
        tmpItem.InputControlType = InputControlTypeEnum.ComboBox
        ' Takes its choices from yesNoCombO_, the same source as /overwriteunattend.
        tmpItem.ComboBoxItems = yesNoCombO_
        tmpItem.AutoQuote = True
        tmpItem.ConcatenateTextValueToPrevText = True
        tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpItem.SyntaxPosition = nextSyntaxPos

        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = tmpItem


        tmpItem = InitializeMyCommandItem()
        tmpItemCountIndex = tmpItemCountIndex + 1
        ' Entering at 4, /unattendfile gets 15 and /overwriteunattend 16, so the dependent option
        ' follows the one it depends on.
        nextSyntaxPos = nextSyntaxPos + 1

        '------------------------------------------------
        '/unattendfile
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "Unattend File path"
        tmpItem.Switch = "/unattendfile:"
        tmpItem.InputControlType = InputControlTypeEnum.TextBox
        ' This uses the same file-open browse setting as /filename.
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
        '/overwriteunattend
        '------------------------------------------------
        tmpItem.Index = tmpItemCountIndex
        tmpItem.DisplayName = "Overwrite Unattend file"
        tmpItem.Switch = "/overwriteunattend:"
        ' Ties this option to /unattendfile. If that switch is renamed, update the name in this
        ' string; the rest of the string is read elsewhere.
        tmpItem.DependencyPolicies = "unattendfile^1~2"
        tmpItem.InputControlType = InputControlTypeEnum.ComboBox
        ' This is the same shared list as /enabled, so editing yesNoCombO_ changes the choices of
        ' both options here and of any other list that uses it.
        tmpItem.ComboBoxItems = yesNoCombO_
        tmpItem.AutoQuote = True
        tmpItem.ConcatenateTextValueToPrevText = True
        tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpItem.SyntaxPosition = nextSyntaxPos

        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = tmpItem

        ' Built with New rather than InitializeMyCommandItem. Only the fields set below are given
        ' values.
        Dim helpItem As New MyCommandItem

        ' Entering at 4, the index reaches 11 and the position 17. Help takes both last, after
        ' every option.
        tmpItemCountIndex = tmpItemCountIndex + 1
        nextSyntaxPos = nextSyntaxPos + 1
        '------------------------------------------------
        '/help
        '------------------------------------------------
        helpItem.Index = tmpItemCountIndex
        helpItem.DisplayName = "Help"
        helpItem.Switch = "/?"
        ' Only the help entry sets ExecuteOnDBLClick and IsHelpItem. It sets no InputControlType,
        ' AutoQuote or ConcatenateTextValueToPrevText, unlike every option above.
        helpItem.ExecuteOnDBLClick = True
        helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True
        helpItem.SyntaxPosition = nextSyntaxPos


        ' This last growth brings the array to 12 entries. Help is stored from helpItem directly,
        ' not through tmpItem.
        ReDim Preserve MyCommandItemCollection.Item(tmpItemCountIndex)
        MyCommandItemCollection.Item(tmpItemCountIndex) = helpItem

        ' There are 12 filled slots, with a last index of 11.
        MyCommandItemCollection.Count = tmpItemCountIndex + 1
        ' Assigning to the function name sets the returned collection. The Count set just above
        ' matches the array length, so a consumer can read Count and Item together.
        InitializeWdsUtilSetImageInstallationImageData = MyCommandItemCollection
    End Function

End Module
