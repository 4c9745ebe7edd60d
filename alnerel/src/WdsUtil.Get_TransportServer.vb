''' <summary>
''' Builds the option list for the get-transportserver choice: progress and verbose check boxes, a
''' server-name text box, a single /show:config check box and a help item, stored at indexes 0 to 4.
''' Unlike the get-server list, this one offers no combo box; the whole "/show:config" switch sits
''' on one check box. It advances the shared GlobalNextSyntaxPosition_ by one and counts its
''' remaining positions locally.
''' </summary>
Module WdsUtil_Get_TransportServer


    ''' <summary>
    ''' Worked trace: with the global at 5 on entry it becomes 6, SyntaxPos passes 7 and 8 on the
    ''' fixed-position items, server name takes 9, /show:config 10 and help 11, and Count ends at 5.
    ''' </summary>
    Public Function InitializeWdsUtilGetTransportServerData() As MyCommandItemCollection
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
            ' This is the function's one write to the shared global; InitializeWdsUtilGetData
            ' resets it before this call and leaves this value in place afterwards.
            GlobalNextSyntaxPosition_ += 1
            Dim SyntaxPos As Integer = GlobalNextSyntaxPosition_


            'group 2 item start
            i += 1
            ' Bumped even though the progress item keeps its fixed position 2.
            SyntaxPos += 1
            CurItem = InitializeMyCommandItem()
            CurItem.Index = i
            CurItem.DisplayName = "Display progress status"
            CurItem.Switch = "/progress"
            CurItem.SharedValuesGroupIndex = 65
            CurItem.InputControlType = InputControlTypeEnum.CheckBox
            CurItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            CurItem.SyntaxPosition = 2
            ' The array grows by one with Preserve, so indexes 0 to 4 stay in the order the items
            ' are written.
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
            ' The typed name joins directly onto "/server:", with AutoQuote set for this text box.
            CurItem.AutoQuote = True
            CurItem.ConcatenateTextValueToPrevText = True
            CurItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            CurItem.SyntaxPosition = SyntaxPos
            ReDim Preserve .Item(i)
            .Item(i) = CurItem

            'show config
            i += 1
            SyntaxPos += 1
            CurItem = InitializeMyCommandItem()
            CurItem.Index = i
            CurItem.DisplayName = "Show server configuration"
            ' The full switch text, colon and value together, is stored on a check box and
            ' ConcatenateTextValueToPrevText is not set, so there is nothing to choose or type
            ' here.
            CurItem.Switch = "/show:config"
            CurItem.InputControlType = InputControlTypeEnum.CheckBox
            CurItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            CurItem.SyntaxPosition = SyntaxPos
            ReDim Preserve .Item(i)
            .Item(i) = CurItem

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

        ' Count is five here, one more than the last index 4.
        Return CData

    End Function

End Module
