''' <summary>
''' Builds the option list for the initialize-server choice: a server-name text box, a required
''' remote-install folder text box with a folder browse dialog, an /authorize check box and a help
''' item, stored at indexes 0 to 3. Unlike the get-* leaf lists, it has no progress or verbose
''' items, so every item takes its position from the local SyntaxPos counter. The function advances
''' the shared GlobalNextSyntaxPosition_ by one and then counts locally.
''' </summary>
Module WdsUtil_InitializeServer

    ''' <summary>
    ''' Returns a new collection on each call. Worked trace: with the global at 5 on entry it
    ''' becomes 6, server name takes 7, /reminst: 8, /authorize 9 and help 10, and Count ends at 4.
    ''' </summary>
    Public Function InitializeWdsUtilinItializeServerData() As MyCommandItemCollection
        Dim CData As New MyCommandItemCollection
        With CData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim CurItem As New MyCommandItem
            'initialize index!
            'note: make sure the items are inititialized in the order as they appear in groups
            'note: make sure the item position syntax property is the same as it appears in the currently selected item

            'group 1 item start
            Dim i As Integer = -1
            ' The only change made to the global here; the later increments touch SyntaxPos alone.
            GlobalNextSyntaxPosition_ += 1
            Dim SyntaxPos As Integer = GlobalNextSyntaxPosition_


            'Server name
            i += 1
            ' With no fixed-position items before it, the server name is only one step past the
            ' value taken from the global, not three as in the get-* lists.
            SyntaxPos += 1
            CurItem = InitializeMyCommandItem()
            CurItem.Index = i
            CurItem.DisplayName = "Server name "
            CurItem.Switch = "/server:"
            ' Uses 67, the same shared-group number that the server-name items carry in the other
            ' builders.
            CurItem.SharedValuesGroupIndex = 67
            CurItem.InputControlType = InputControlTypeEnum.TextBox
            CurItem.AutoQuote = True
            CurItem.ConcatenateTextValueToPrevText = True
            CurItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            CurItem.SyntaxPosition = SyntaxPos
            ReDim Preserve .Item(i)
            .Item(i) = CurItem

            'Remote Install folder full path and name
            i += 1
            SyntaxPos += 1
            CurItem = InitializeMyCommandItem()
            CurItem.Index = i
            CurItem.DisplayName = "Remote Install folder full path and name"
            CurItem.Switch = "/reminst:"
            CurItem.InputControlType = InputControlTypeEnum.TextBox
            ' The folder path can be picked through a folder dialog, and with AutoQuote and
            ' ConcatenateTextValueToPrevText set the chosen path joins onto "/reminst:".
            CurItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
            ' The only item in this list marked IsRequired.
            CurItem.IsRequired = True
            CurItem.AutoQuote = True
            CurItem.ConcatenateTextValueToPrevText = True
            CurItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            CurItem.SyntaxPosition = SyntaxPos
            ReDim Preserve .Item(i)
            .Item(i) = CurItem

            '--------------------------------------------------------------
            'Authorize DHCP
            i += 1
            SyntaxPos += 1
            CurItem = InitializeMyCommandItem()
            CurItem.Index = i
            CurItem.DisplayName = "Authorize DHCP"
            ' A plain check box; the switch has no value attached.
            CurItem.Switch = "/authorize"
            CurItem.InputControlType = InputControlTypeEnum.CheckBox
            CurItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            CurItem.SyntaxPosition = SyntaxPos
            ReDim Preserve .Item(i)
            .Item(i) = CurItem
            '--------------------------------------------------------------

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

        ' Count is four, one more than the last index 3.
        Return CData

    End Function

End Module
