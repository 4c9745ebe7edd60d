''' <summary>
''' Builds the option list for the get-allimages choice: a MyCommandItemCollection holding progress
''' and verbose check boxes, a server-name text box, a required /show: combo box, a /detailed check
''' box and a help item, stored at indexes 0 to 5 in that order. It advances the shared
''' GlobalNextSyntaxPosition_ by exactly one and numbers later items from a local copy, so the
''' global moves by one per call however many items follow. InitializeWdsUtilGetData calls it right
''' after resetting that global, so the positions here start from the base the parent chose.
''' </summary>
Module WdsUtil_Get_AllImages

    ''' <summary>
    ''' Builds a new collection on every call and caches nothing, so each call also bumps the global
    ''' once. Worked trace: with GlobalNextSyntaxPosition_ at 5 on entry it becomes 6, server name
    ''' gets position 9, /show: gets 10, /detailed 11 and help 12, and Count ends at 6.
    ''' </summary>
    Public Function InitializeWdsUtilGetAllImagesData() As MyCommandItemCollection
        Dim CData As New MyCommandItemCollection
        With CData
            ' False here, while the selector collection in InitializeWdsUtilGetData sets it True;
            ' none of the items below gets a SubCommandsCollection, which matches IsEndOfBranch =
            ' True.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies outside the 0-based item indexes, so no item starts out selected.
            .CurrentlySelectedItemIndex = -1

            Dim CurItem As New MyCommandItem
            'initialize index!
            'note: make sure the items are inititialized in the order as they appear in groups
            'note: make sure the item position syntax property is the same as it appears in the currently selected item

            'group 1 item start
            Dim i As Integer = -1
            ' Only this line writes the global; the SyntaxPos += 1 steps below change the local
            ' copy alone, so later sibling builders see just a one-step change.
            GlobalNextSyntaxPosition_ += 1
            Dim SyntaxPos As Integer = GlobalNextSyntaxPosition_


            'group 2 item start
            i += 1
            ' SyntaxPos is still bumped here even though this item's position is fixed at 2 below,
            ' so the server name lands three past the value taken from the global.
            SyntaxPos += 1
            CurItem = InitializeMyCommandItem()
            CurItem.Index = i
            CurItem.DisplayName = "Display progress status"
            CurItem.Switch = "/progress"
            ' The numbers 65, 66 and 67 are given to the progress, verbose and server items in
            ' each leaf builder in this set, so each of these switches carries the same
            ' shared-group number in every branch.
            CurItem.SharedValuesGroupIndex = 65
            CurItem.InputControlType = InputControlTypeEnum.CheckBox
            CurItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            CurItem.SyntaxPosition = 2
            ' ReDim Preserve grows the array by one slot and keeps the items already stored; i
            ' must already hold the new last index, which is why it is incremented first.
            ReDim Preserve .Item(i)
            .Item(i) = CurItem

            i += 1
            SyntaxPos += 1
            CurItem = InitializeMyCommandItem()
            CurItem.Index = i
            CurItem.DisplayName = "Display verbose output"
            CurItem.Switch = "/verbose"
            CurItem.SharedValuesGroupIndex = 66
            CurItem.InputControlType = InputControlTypeEnum.CheckBox
            CurItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            ' Fixed at 3, right after the progress item's 2, whatever value SyntaxPos holds at
            ' this point.
            CurItem.SyntaxPosition = 3
            ReDim Preserve .Item(i)
            .Item(i) = CurItem

            i += 1
            SyntaxPos += 1
            CurItem = InitializeMyCommandItem()
            CurItem.Index = i
            CurItem.DisplayName = "Server name "
            CurItem.Switch = "/server:"
            CurItem.SharedValuesGroupIndex = 67
            CurItem.InputControlType = InputControlTypeEnum.TextBox
            ' The typed server name joins directly onto "/server:", which already ends in a colon,
            ' and AutoQuote is also set for this text box.
            CurItem.AutoQuote = True
            CurItem.ConcatenateTextValueToPrevText = True
            CurItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            CurItem.SyntaxPosition = SyntaxPos
            ReDim Preserve .Item(i)
            .Item(i) = CurItem

            'these come in pairs!.. two items have to be set at a time 

            'show option 1/2
            i += 1
            SyntaxPos += 1
            CurItem = InitializeMyCommandItem()
            CurItem.Index = i
            CurItem.DisplayName = "type of information to show"
            CurItem.Switch = "/show:"
            CurItem.InputControlType = InputControlTypeEnum.ComboBox
            ' No other item in this list sets IsRequired, so the /show: choice is the one entry
            ' the list marks as mandatory.
            CurItem.IsRequired = True

            ' This (True, True) call runs once before any entry is added; each SetComboBoxData
            ' below takes its last argument from a fresh IncrementComboIndex(False, False) call,
            ' evaluated in the order written, so moving these lines changes which value each entry
            ' receives.
            IncrementComboIndex(True, True)

            SetComboBoxData(CurItem.ComboBoxItems, " return only boot images", "boot", IncrementComboIndex(False, False))
            SetComboBoxData(CurItem.ComboBoxItems, " return install images and information about the image groups that contain them", "Install", IncrementComboIndex(False, False))
            SetComboBoxData(CurItem.ComboBoxItems, " return only Remote Installation Services (RIS) images", "legacyris", IncrementComboIndex(False, False))
            SetComboBoxData(CurItem.ComboBoxItems, " return boot, install, and RIS image information ", "all", IncrementComboIndex(False, False))

            ' The chosen value ("boot", "Install", "legacyris" or "all") is set to join onto "/show:", which
            ' already ends in a colon.
            CurItem.ConcatenateTextValueToPrevText = True
            CurItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            CurItem.SyntaxPosition = SyntaxPos
            ReDim Preserve .Item(i)
            .Item(i) = CurItem
            'COMBO BOX ********************READY!!!***

            'show option 2 / 2

            i += 1
            SyntaxPos += 1
            CurItem = InitializeMyCommandItem()
            CurItem.Index = i
            CurItem.DisplayName = "Return image metadata from each image"
            ' /detailed is its own check box, separate from the combo box, so ticking it does not
            ' depend on which /show: value is picked.
            CurItem.Switch = "/detailed"
            CurItem.InputControlType = InputControlTypeEnum.CheckBox
            CurItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            CurItem.SyntaxPosition = SyntaxPos
            ReDim Preserve .Item(i)
            .Item(i) = CurItem
            '---- ready------------------------------------------


            'help
            Dim HitemHelp As New MyCommandItem
            i += 1
            SyntaxPos += 1
            HitemHelp.Index = i
            HitemHelp.DisplayName = "Help"
            HitemHelp.Switch = "/?"
            HitemHelp.ExecuteOnDBLClick = True
            HitemHelp.PermanentBgColor = globalHelpItemBackgroundColoR_
            HitemHelp.IsHelpItem = True
            HitemHelp.SyntaxPosition = SyntaxPos
            ReDim Preserve .Item(i)
            .Item(i) = HitemHelp
            '-------------------------------------------------------------

            .Count = i + 1

        End With

        ' Count was set to i + 1, which is six here, one more than the last index 5 and equal to
        ' the array length that the ReDim steps produced.
        Return CData

    End Function

End Module
