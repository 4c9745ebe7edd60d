''' <summary>
''' Builds the option list for the get-server choice: progress and verbose check boxes, a
''' server-name text box, a required /show: combo box with three values, a /detailed check box and a
''' help item, stored at indexes 0 to 5. It advances the shared GlobalNextSyntaxPosition_ by one and
''' then counts positions in a local variable. InitializeWdsUtilGetData resets the global just
''' before calling it, so its positions grow from the parent's base rather than from whatever an
''' earlier sibling left behind.
''' </summary>
Module WdsUtil_Get_Server


    ''' <summary>
    ''' Returns a new collection on each call. Worked trace: with the global at 3 on entry it
    ''' becomes 4, SyntaxPos passes 5 and 6 on the progress and verbose items, server name takes 7,
    ''' /show: 8, /detailed 9 and help 10, and Count ends at 6.
    ''' </summary>
    Public Function InitializeWdsUtilGetServerData() As MyCommandItemCollection
        Dim CData As New MyCommandItemCollection
        With CData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 is outside the 0-based indexes, so the list starts with nothing selected.
            .CurrentlySelectedItemIndex = -1

            Dim CurItem As New MyCommandItem
            'initialize index!
            'note: make sure the items are inititialized in the order as they appear in groups
            'note: make sure the item position syntax property is the same as it appears in the currently selected item

            'group 1 item start
            Dim i As Integer = -1
            ' The single write to the global in this function; every later SyntaxPos += 1 is
            ' local.
            GlobalNextSyntaxPosition_ += 1
            Dim SyntaxPos As Integer = GlobalNextSyntaxPosition_


            'group 2 item start
            i += 1
            ' SyntaxPos moves on here and for the verbose item even though both carry fixed
            ' positions, so the first item that uses SyntaxPos gets entry value plus three.
            SyntaxPos += 1
            CurItem = InitializeMyCommandItem()
            CurItem.Index = i
            CurItem.DisplayName = "Display progress status"
            CurItem.Switch = "/progress"
            CurItem.SharedValuesGroupIndex = 65
            CurItem.InputControlType = InputControlTypeEnum.CheckBox
            CurItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            ' The fixed 2 and the 3 on the verbose item do not depend on how deep this branch
            ' sits.
            CurItem.SyntaxPosition = 2
            ' Growing by one slot per item with Preserve keeps the earlier items; i has already
            ' been raised to the new last index.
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
            ' The server name is typed as text, joined straight onto the trailing colon of
            ' "/server:", with AutoQuote set.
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
            ' The only IsRequired item in this list.
            CurItem.IsRequired = True
            ' The (True, True) call comes first; each entry below then takes a fresh
            ' IncrementComboIndex(False, False) result as its last argument, in the order the
            ' lines are written, so adding or moving an entry shifts the values that follow it.
            IncrementComboIndex(True, True)
            SetComboBoxData(CurItem.ComboBoxItems, "  return server configuration information", "config", IncrementComboIndex(False, False))
            SetComboBoxData(CurItem.ComboBoxItems, " return server configuration and image information ", "all", IncrementComboIndex(False, False))
            SetComboBoxData(CurItem.ComboBoxItems, "  return info about image groups, boot images, and installation images on the server", "images", IncrementComboIndex(False, False))
            ' Whichever value is picked ("config", "all" or "images") joins directly onto
            ' "/show:", which already ends in a colon.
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
            ' /detailed stays a separate check box that can be ticked alongside any /show: value.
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

        ' Count is six, one more than the final index 5, and it must stay equal to the array
        ' length that the ReDim steps produced.
        Return CData

    End Function

End Module
