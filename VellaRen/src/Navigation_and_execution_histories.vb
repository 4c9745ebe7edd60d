' Keeps two histories of the command listview tree: a navigation history for stepping back and
' forward through browsed states, and an execution history of executed commands shown newest first
' in a list. The capture functions store, for each listview level, the selected item index and
' item collection in a Branch of globalNavigationHistoryTreE_ or globalExecutionHistoryTreE_. The
' GoTo functions replay a stored Branch level by level through SetCurrentMyCommandTreeNavigation
' and then repopulate the listviews. globalNavigationHistoryPositioN_ is shared state: -1 means
' the user is on the live state, and any other value is the 1-based Branch being viewed. That
' position decides which back and forward buttons are enabled and which entries the drop-down list
' shows. Under Option Compare Text every string equality here, including the duplicate checks,
' ignores letter case.
Option Compare Text

Module Navigation_and_execution_histories

#Region "Public navigation history functions"

    ''' <summary>
    ''' Restores the listview tree to the execution history entry at poS_, where Branch(0) is the
    ''' most recent capture. Levels 1 to 6 are replayed in ascending order, and only when their
    ''' stored collection has items, so highDetailLevel_ ends at the deepest level actually
    ''' replayed.
    ''' </summary>
    Public Function GoToExecutionHistory(ByVal poS_ As Integer) As Integer

        Dim commandsListViewDetailLevel_ As Integer
        Dim highDetailLevel_ As Integer

        Dim rtn_ As Integer

        'Restore the selected item index at top level command tree
        commandsListViewDetailLevel_ = globalExecutionHistoryTreE_.Branch(poS_).Level(0).CurrentlySelectedItemIndex
        ' Level(0) holds only the top-level tree index, not items, and that index is passed as the
        ' first argument to every replay call below.
        globalCurrentMyListviewTreeIndeX_ = commandsListViewDetailLevel_

        'Restore the selected item index at each of the 7 listview levels
        Dim listviewHistoricSelectedItemIndex_(7) As Integer
        ' The array has bounds 0 to 7. Element 0 stays 0, elements 1 to 7 mirror the stored
        ' selected index of each level, and the whole array goes to each replay call.
        listviewHistoricSelectedItemIndex_(1) = globalExecutionHistoryTreE_.Branch(poS_).Level(1).CurrentlySelectedItemIndex
        listviewHistoricSelectedItemIndex_(2) = globalExecutionHistoryTreE_.Branch(poS_).Level(2).CurrentlySelectedItemIndex
        listviewHistoricSelectedItemIndex_(3) = globalExecutionHistoryTreE_.Branch(poS_).Level(3).CurrentlySelectedItemIndex
        listviewHistoricSelectedItemIndex_(4) = globalExecutionHistoryTreE_.Branch(poS_).Level(4).CurrentlySelectedItemIndex
        listviewHistoricSelectedItemIndex_(5) = globalExecutionHistoryTreE_.Branch(poS_).Level(5).CurrentlySelectedItemIndex
        listviewHistoricSelectedItemIndex_(6) = globalExecutionHistoryTreE_.Branch(poS_).Level(6).CurrentlySelectedItemIndex
        listviewHistoricSelectedItemIndex_(7) = globalExecutionHistoryTreE_.Branch(poS_).Level(7).CurrentlySelectedItemIndex
        '</ListviewSelectedItemIndexWas_>

        If globalExecutionHistoryTreE_.Branch(poS_).Level(1).Count > 0 Then
            ' An entry captured while a level's listview was empty has an empty collection there,
            ' so that level is skipped. The last two arguments are True, False here, while
            ' GoToNavigationHistory passes True, True.
            SetCurrentMyCommandTreeNavigation(commandsListViewDetailLevel_, 1, _
                                              listviewHistoricSelectedItemIndex_, _
                                              globalExecutionHistoryTreE_.Branch(poS_).Level(1), True, False)
            highDetailLevel_ = 1
        End If

        If globalExecutionHistoryTreE_.Branch(poS_).Level(2).Count > 0 Then
            SetCurrentMyCommandTreeNavigation(commandsListViewDetailLevel_, 2, _
                                              listviewHistoricSelectedItemIndex_, _
                                              globalExecutionHistoryTreE_.Branch(poS_).Level(2), True, False)
            highDetailLevel_ = 2
        End If

        If globalExecutionHistoryTreE_.Branch(poS_).Level(3).Count > 0 Then
            SetCurrentMyCommandTreeNavigation(commandsListViewDetailLevel_, 3, _
                                              listviewHistoricSelectedItemIndex_, _
                                              globalExecutionHistoryTreE_.Branch(poS_).Level(3), True, False)
            highDetailLevel_ = 3
        End If

        If globalExecutionHistoryTreE_.Branch(poS_).Level(4).Count > 0 Then
            SetCurrentMyCommandTreeNavigation(commandsListViewDetailLevel_, 4, _
                                              listviewHistoricSelectedItemIndex_, _
                                              globalExecutionHistoryTreE_.Branch(poS_).Level(4), True, False)
            highDetailLevel_ = 4
        End If

        If globalExecutionHistoryTreE_.Branch(poS_).Level(5).Count > 0 Then
            SetCurrentMyCommandTreeNavigation(commandsListViewDetailLevel_, 5, _
                                              listviewHistoricSelectedItemIndex_, _
                                              globalExecutionHistoryTreE_.Branch(poS_).Level(5), True, False)
            highDetailLevel_ = 5
        End If

        If globalExecutionHistoryTreE_.Branch(poS_).Level(6).Count > 0 Then
            SetCurrentMyCommandTreeNavigation(commandsListViewDetailLevel_, 6, _
                                              listviewHistoricSelectedItemIndex_, _
                                              globalExecutionHistoryTreE_.Branch(poS_).Level(6), True, False)
            highDetailLevel_ = 6
        End If

        If globalExecutionHistoryTreE_.Branch(poS_).Level(7).Count > 0 Then
            ' With levels 1, 2 and 4 non-empty, highDetailLevel_ is 4 and the alias collection is
            ' set at level 5. If levels 1 to 6 were all empty, highDetailLevel_ is still 0 and the
            ' alias goes to level 1.
            SetCurrentMyCommandTreeNavigation(commandsListViewDetailLevel_, highDetailLevel_ + 1, _
                                              listviewHistoricSelectedItemIndex_, _
                                              globalExecutionHistoryTreE_.Branch(poS_).Level(7), True, False)
        End If

        ' Runs once, after every stored level has been set, with the same arguments
        ' GoToNavigationHistory uses.
        Call ExposeAndPopulateNextListview(1, 0, True)

        'Return the calculated value
        GoToExecutionHistory = rtn_
    End Function


    ''' <summary>
    ''' Returns True when a new entry was stored or a pending back position was settled. Returns
    ''' False when navigation history is disabled, capture is off, listviews are being exposed and
    ''' populated, or the current command string is empty or repeats the last captured one.
    ''' </summary>
    Public Function CaptureNavigationHistory(Optional ByVal captureFlaG1_ As Boolean = False) As Boolean

        If globalExecutionTracingEnableD_ Then
            ProcessExecutionTracing("CaptureNavigationHistory", True)
        End If

        If globalNavigationHistoryEnableD_ And _
            globalCaptureNavigationHistorY_ And Not globalExposingAndPopulatinG_ Then

            ' A position above -1 means the user had moved back, so this call cuts the history at
            ' that position instead of adding an entry. Example: Count 8 at position 5 becomes
            ' Count 5, and the call still returns True.
            If globalNavigationHistoryPositioN_ > -1 Then
                globalNavigationHistoryTreE_.Count = globalNavigationHistoryPositioN_
                globalNavigationHistoryPositioN_ = -1
            Else
                ' Static, so laste_ keeps the last captured command string across calls, starting
                ' empty. Only consecutive duplicates are skipped; a string seen earlier is
                ' captured again once a different one came in between.
                Static laste_ As String
                Dim curR_ As String

                'Get a string with all commands currently displayed
                curR_ = BuildCommandString(3, 7)

                'If the current command string is identical to last executed
                'or it is empty, exit now indicating that no history entry
                'was captured, and request that the navigation history control buttons
                'are to be updated.

                If (((laste_ = curR_) And (globalNavigationHistoryTreE_.Count <> 0)) Or (curR_ = "")) Then
                    ' The Count test lets a string equal to laste_ be captured again after the
                    ' history has been emptied.
                    globalNavigationHistoryPositioN_ = -1
                    globalUpdateNavigationHistoryControlS_ = True
                    CaptureNavigationHistory = False
                    Exit Function
                End If

                ' laste_ changes only here, not when the history is cut at a position, so a later
                ' state whose string matches the pre-cut one is still treated as a duplicate.
                laste_ = curR_

                'If the navigation history depth is yet to be reached, capture the history
                'Otherwise, shuffle the existing history entries upward before capturing
                'the history

                Dim scan_ As Integer
                Dim stores_ As Integer
                Dim navigationHistoryDeptH_ As Integer

                ' Branches are 1-based here, with Branch(1) the oldest and Branch(Count) the
                ' newest. Below the configured depth Count grows by one. At the depth, each entry
                ' moves down one slot, Branch(1) is dropped, and the new entry overwrites
                ' Branch(Count). Example: depth 3 and Count 3 copies 2 into 1 and 3 into 2, then
                ' fills 3.
                navigationHistoryDeptH_ = My.Settings.NavigationHistoryDepth

                If navigationHistoryDeptH_ > globalNavigationHistoryTreE_.Count Then
                    globalNavigationHistoryTreE_.Count = globalNavigationHistoryTreE_.Count + 1
                Else
                    ' The ascending order matters because each slot is read before the slot above
                    ' it is copied into it.
                    For scan_ = 1 To (globalNavigationHistoryTreE_.Count - 1)
                        For stores_ = 0 To 7
                            globalNavigationHistoryTreE_.Branch(scan_).Level(stores_) = _
                            globalNavigationHistoryTreE_.Branch(scan_ + 1).Level(stores_)
                        Next
                        globalNavigationHistoryTreE_.Branch(scan_).Syntax = _
                        globalNavigationHistoryTreE_.Branch(scan_ + 1).Syntax
                        globalNavigationHistoryTreE_.Branch(scan_).InternalSyntax = _
                        globalNavigationHistoryTreE_.Branch(scan_ + 1).InternalSyntax
                    Next
                End If

                Dim leveL_ As Integer

                'Start processing of current navigation tree
                stores_ = globalNavigationHistoryTreE_.Count
                ' stores_ is reused as the index of the slot being written, which is always
                ' Branch(Count), the newest.
                globalNavigationHistoryTreE_.Branch(stores_).Level(0).CurrentlySelectedItemIndex = _
                  globalCurrentMyListviewTreeIndeX_
                ' Level 1 is always copied. Levels 2 to 6 are copied only when their listview
                ' shows items; otherwise they are replaced with an empty collection, so items left
                ' in the reused slot do not survive.
                globalNavigationHistoryTreE_.Branch(stores_).Level(1) = CopyMyCommandItemCollection(1, False)
                leveL_ = 1
                '</ProcessFirstLevels_>

                '<ProcessSecondLevels_>
                If Form1.CommandsListView2.Items.Count > 0 Then
                    globalNavigationHistoryTreE_.Branch(stores_).Level(2) = CopyMyCommandItemCollection(2, False)
                    leveL_ = 2
                Else
                    globalNavigationHistoryTreE_.Branch(stores_).Level(2) = ClearMyCommandItemCollection()
                End If
                '</ProcessSecondLevels_>

                '<ProcessThirdLevels_>
                If Form1.CommandsListView3.Items.Count > 0 Then
                    globalNavigationHistoryTreE_.Branch(stores_).Level(3) = CopyMyCommandItemCollection(3, False)
                    leveL_ = 3
                Else
                    globalNavigationHistoryTreE_.Branch(stores_).Level(3) = ClearMyCommandItemCollection()
                End If
                '</ProcessThirdLevels_>

                '<ProcessFourthLevels_>
                If Form1.CommandsListView4.Items.Count > 0 Then
                    globalNavigationHistoryTreE_.Branch(stores_).Level(4) = CopyMyCommandItemCollection(4, False)
                    leveL_ = 4
                Else
                    globalNavigationHistoryTreE_.Branch(stores_).Level(4) = ClearMyCommandItemCollection()
                End If
                '</ProcessFourthLevels_>

                '<ProcessFifthLevels_>
                If Form1.CommandsListView5.Items.Count > 0 Then
                    globalNavigationHistoryTreE_.Branch(stores_).Level(5) = CopyMyCommandItemCollection(5, False)
                    leveL_ = 5
                Else
                    globalNavigationHistoryTreE_.Branch(stores_).Level(5) = ClearMyCommandItemCollection()
                End If
                '</ProcessFifthLevels_>

                '<ProcessSixthLevels_>
                If Form1.CommandsListView6.Items.Count > 0 Then
                    globalNavigationHistoryTreE_.Branch(stores_).Level(6) = CopyMyCommandItemCollection(6, False)
                    leveL_ = 6
                Else
                    globalNavigationHistoryTreE_.Branch(stores_).Level(6) = ClearMyCommandItemCollection()
                End If
                '</ProcessSixthLevels_>

                '<ProcessSeventhLevels_>
                'Unlimited alias sub-levels
                globalNavigationHistoryTreE_.Branch(stores_).Syntax = curR_
                ' The display and internal syntax both hold the built command string, and the
                ' back/forward drop-down lists this Syntax value.
                globalNavigationHistoryTreE_.Branch(stores_).InternalSyntax = curR_
                ' -1 marks the new entry as the live state, which the button update treats as
                ' "back available".
                globalNavigationHistoryPositioN_ = -1
                '</ProcessSeventhLevels_>

            End If

            'Request that buttons be updated
            globalUpdateNavigationHistoryControlS_ = True

            'Indicate that the navigation history was captured successfuly
            CaptureNavigationHistory = True

        Else

            ' A refused capture returns False without touching the position or the button update
            ' flag.
            If globalExecutionTracingEnableD_ Then
                ProcessExecutionTracing("CaptureNavigationHistory", False)
            End If

            Exit Function

        End If

    End Function


    ''' <summary>
    ''' Sets the four back/forward buttons from globalNavigationHistoryPositioN_ and Count, and
    ''' disables all of them outside the first tab of MainTabControl. A position/Count pair matched
    ''' by no branch, such as position 0, leaves the buttons as they were. The function returns 0.
    ''' </summary>
    Public Function UpdateNavigationtionHistoryControls() As Integer

        If globalExecutionTracingEnableD_ Then
            ProcessExecutionTracing("UpdateNavigationtionHistoryControls", True)
        End If

        If Form1.MainTabControl.SelectedIndex = 0 Then

            ' Back only, either on the live state with any history or while viewing the newest
            ' entry. Example: position -1 with Count 4, or position 4 with Count 4. Position 1
            ' with Count 1 fails the > 1 test and falls to the last branch.
            If (globalNavigationHistoryPositioN_ = -1 And globalNavigationHistoryTreE_.Count > 0) Or _
                (globalNavigationHistoryPositioN_ > 1 And _
                globalNavigationHistoryPositioN_ = globalNavigationHistoryTreE_.Count) Then

                Form1.ForwardNavigationButton.Enabled = False
                Form1.ForwardListButton.Enabled = False

                Form1.BackNavigationButton.Enabled = True
                Form1.BackListButton.Enabled = True

            ElseIf globalNavigationHistoryPositioN_ > 1 And _
                    globalNavigationHistoryPositioN_ < globalNavigationHistoryTreE_.Count Then

                ' Both directions are possible while viewing an entry strictly between the oldest
                ' and the newest, for example position 2 of 4.
                Form1.ForwardNavigationButton.Enabled = True
                Form1.ForwardListButton.Enabled = True

                Form1.BackNavigationButton.Enabled = True
                Form1.BackListButton.Enabled = True

            ElseIf globalNavigationHistoryPositioN_ = 1 And globalNavigationHistoryTreE_.Count > 1 Then

                ' Viewing the oldest entry with newer ones after it, so only forward is possible.
                Form1.ForwardNavigationButton.Enabled = True
                Form1.ForwardListButton.Enabled = True

                Form1.BackNavigationButton.Enabled = False
                Form1.BackListButton.Enabled = False

            ElseIf (globalNavigationHistoryTreE_.Count = 0) Or _
                    (globalNavigationHistoryPositioN_ = 1 And globalNavigationHistoryTreE_.Count = 1) Then

                ' Nothing to move to: there is no history, or the only entry is the one being
                ' viewed.
                Form1.ForwardNavigationButton.Enabled = False
                Form1.ForwardListButton.Enabled = False

                Form1.BackNavigationButton.Enabled = False
                Form1.BackListButton.Enabled = False

            End If
        Else

            ' Navigation buttons are only offered on the first tab.
            Form1.ForwardNavigationButton.Enabled = False
            Form1.ForwardListButton.Enabled = False

            Form1.BackNavigationButton.Enabled = False
            Form1.BackListButton.Enabled = False

        End If

        If globalExecutionTracingEnableD_ Then
            ProcessExecutionTracing("UpdateNavigationtionHistoryControls", False)
        End If

    End Function


    ''' <summary>
    ''' Restores the navigation history entry at 1-based poS_ with the same level-by-level replay as
    ''' GoToExecutionHistory, but reads globalNavigationHistoryTreE_ and passes True as the final
    ''' argument. It leaves globalNavigationHistoryPositioN_ unchanged.
    ''' </summary>
    Public Function GoToNavigationHistory(ByVal poS_ As Integer) As Integer

        If globalExecutionTracingEnableD_ Then
            ProcessExecutionTracing("GoToNavigationHistory", True)
        End If

        Dim commandsListViewDetailLevel_ As Integer
        Dim highDetailLevel_ As Integer

        Dim rtn_ As Integer

        'Restore the selected item index at top level command tree
        commandsListViewDetailLevel_ = globalNavigationHistoryTreE_.Branch(poS_).Level(0).CurrentlySelectedItemIndex
        globalCurrentMyListviewTreeIndeX_ = commandsListViewDetailLevel_

        'Restore the selected item index at each of the 7 listview levels
        Dim listviewHistoricSelectedItemIndex_(7) As Integer
        listviewHistoricSelectedItemIndex_(1) = globalNavigationHistoryTreE_.Branch(poS_).Level(1).CurrentlySelectedItemIndex
        listviewHistoricSelectedItemIndex_(2) = globalNavigationHistoryTreE_.Branch(poS_).Level(2).CurrentlySelectedItemIndex
        listviewHistoricSelectedItemIndex_(3) = globalNavigationHistoryTreE_.Branch(poS_).Level(3).CurrentlySelectedItemIndex
        listviewHistoricSelectedItemIndex_(4) = globalNavigationHistoryTreE_.Branch(poS_).Level(4).CurrentlySelectedItemIndex
        listviewHistoricSelectedItemIndex_(5) = globalNavigationHistoryTreE_.Branch(poS_).Level(5).CurrentlySelectedItemIndex
        listviewHistoricSelectedItemIndex_(6) = globalNavigationHistoryTreE_.Branch(poS_).Level(6).CurrentlySelectedItemIndex
        listviewHistoricSelectedItemIndex_(7) = globalNavigationHistoryTreE_.Branch(poS_).Level(7).CurrentlySelectedItemIndex
        '</ListviewSelectedItemIndexWas_>

        If globalNavigationHistoryTreE_.Branch(poS_).Level(1).Count > 0 Then
            SetCurrentMyCommandTreeNavigation(commandsListViewDetailLevel_, 1, _
                                              listviewHistoricSelectedItemIndex_, _
                                              globalNavigationHistoryTreE_.Branch(poS_).Level(1), True, True)
            highDetailLevel_ = 1
        End If

        If globalNavigationHistoryTreE_.Branch(poS_).Level(2).Count > 0 Then
            SetCurrentMyCommandTreeNavigation(commandsListViewDetailLevel_, 2, _
                                              listviewHistoricSelectedItemIndex_, _
                                              globalNavigationHistoryTreE_.Branch(poS_).Level(2), _
                                              True, True)
            highDetailLevel_ = 2
        End If

        If globalNavigationHistoryTreE_.Branch(poS_).Level(3).Count > 0 Then
            SetCurrentMyCommandTreeNavigation(commandsListViewDetailLevel_, 3, _
                                              listviewHistoricSelectedItemIndex_, _
                                              globalNavigationHistoryTreE_.Branch(poS_).Level(3), _
                                              True, True)
            highDetailLevel_ = 3
        End If

        If globalNavigationHistoryTreE_.Branch(poS_).Level(4).Count > 0 Then
            SetCurrentMyCommandTreeNavigation(commandsListViewDetailLevel_, 4, _
                                              listviewHistoricSelectedItemIndex_, _
                                              globalNavigationHistoryTreE_.Branch(poS_).Level(4), _
                                              True, True)
            highDetailLevel_ = 4
        End If

        If globalNavigationHistoryTreE_.Branch(poS_).Level(5).Count > 0 Then
            SetCurrentMyCommandTreeNavigation(commandsListViewDetailLevel_, 5, _
                                              listviewHistoricSelectedItemIndex_, _
                                              globalNavigationHistoryTreE_.Branch(poS_).Level(5), _
                                              True, True)
            highDetailLevel_ = 5
        End If

        If globalNavigationHistoryTreE_.Branch(poS_).Level(6).Count > 0 Then
            SetCurrentMyCommandTreeNavigation(commandsListViewDetailLevel_, 6, _
                                              listviewHistoricSelectedItemIndex_, _
                                              globalNavigationHistoryTreE_.Branch(poS_).Level(6), _
                                              True, True)
            highDetailLevel_ = 6
        End If

        If globalNavigationHistoryTreE_.Branch(poS_).Level(7).Count > 0 Then
            ' The alias level goes to highDetailLevel_ + 1, for example to level 3 when only
            ' levels 1 and 2 were replayed.
            SetCurrentMyCommandTreeNavigation(commandsListViewDetailLevel_, highDetailLevel_ + 1, _
                                              listviewHistoricSelectedItemIndex_, _
                                              globalNavigationHistoryTreE_.Branch(poS_).Level(7), _
                                              True, True)
        End If

        'Request that buttons be updated
        globalUpdateNavigationHistoryControlS_ = True

        ' Only the update flag is set before this point; this function does not call
        ' UpdateNavigationtionHistoryControls itself.
        Call ExposeAndPopulateNextListview(1, 0, True)

        If globalExecutionTracingEnableD_ Then
            ProcessExecutionTracing("GoToNavigationHistory", False)
        End If

        'Return the calculated value
        GoToNavigationHistory = rtn_

    End Function


    ''' <summary>
    ''' Rebuilds the drop-down list for the back button (directioN_ 1) or the forward button
    ''' (directioN_ 2) from the navigation history Syntax strings. It sizes the list and its
    ''' PictureBox frame, and shows them when displaY_ is True. With displaY_ False the list, sizes,
    ''' direction flag and the other button's colour are still updated, but nothing is shown or
    ''' highlighted. Any other direction leaves the list empty and only resizes.
    ''' </summary>
    Public Function UpdateAndDisplayBackForwardListBox(ByVal directioN_ As Integer, _
                                                           Optional ByVal displaY_ As Boolean = True) As Integer

        If globalExecutionTracingEnableD_ Then
            ProcessExecutionTracing("UpdateAndDisplayBackForwardListBox", True)
        End If

        ' Cleared first so each call lists only the chosen direction.
        Form1.BackForwardNavigationListBox.Items.Clear()

        Dim counteR_ As Integer
        Dim heighT_ As Integer
        Dim rtn_ As Integer

        If directioN_ = 1 Then

            ' The frame starts 4 pixels right of the back button's right edge.
            Form1.PictureBox.Left = Form1.BackNavigationButton.Bounds.Left + _
                                     Form1.BackNavigationButton.Width + 4

            'Populate the listbox with list of back navigation controls
            globalNavigationHistoryListboxBackDirectioN_ = True
            If displaY_ Then
                Form1.BackListButton.BackColor = globalBackForwardNavigationDropdownBackColoR_
            End If
            ' The system "control" colour is restored on the opposite list button, so at most one
            ' list button carries the highlight colour.
            Form1.ForwardListButton.BackColor = Color.FromName("control")

            ' While viewing a past entry, the list holds the older entries newest first; position
            ' 5 lists Branch 4, 3, 2, 1.
            If globalNavigationHistoryPositioN_ > -1 Then
                For counteR_ = (globalNavigationHistoryPositioN_ - 1) To 1 Step -1
                    Form1.BackForwardNavigationListBox.Items.Add( _
                    globalNavigationHistoryTreE_.Branch(counteR_).Syntax)
                Next
            Else
                ' On the live state the list starts at the newest entry. At the configured depth
                ' it stops at Branch(2), otherwise at Branch(1). Example: depth 10 with Count 10
                ' lists 10 down to 2, and Count 4 lists 4 down to 1.
                If My.Settings.NavigationHistoryDepth = globalNavigationHistoryTreE_.Count Then
                    For counteR_ = (globalNavigationHistoryTreE_.Count) To 2 Step -1
                        Form1.BackForwardNavigationListBox.Items.Add( _
                        globalNavigationHistoryTreE_.Branch(counteR_).Syntax)
                    Next
                Else
                    For counteR_ = (globalNavigationHistoryTreE_.Count) To 1 Step -1
                        Form1.BackForwardNavigationListBox.Items.Add( _
                        globalNavigationHistoryTreE_.Branch(counteR_).Syntax)
                    Next
                End If
            End If

        ElseIf directioN_ = 2 Then

            ' The frame is placed from the forward button's left edge, shifted left by the forward
            ' list button's width and then 4 pixels right.
            Form1.PictureBox.Left = Form1.ForwardNavigationButton.Bounds.Left - _
                                     Form1.ForwardListButton.Width + 4

            'Populate the listbox with list of forward navigation controls
            globalNavigationHistoryListboxBackDirectioN_ = False
            If displaY_ Then
                Form1.ForwardListButton.BackColor = globalBackForwardNavigationDropdownBackColoR_
            End If
            Form1.BackListButton.BackColor = Color.FromName("control")

            ' Forward entries are listed oldest first, from the one after the position up to
            ' Count; position 2 of 5 lists Branch 3, 4, 5.
            For counteR_ = (globalNavigationHistoryPositioN_ + 1) To globalNavigationHistoryTreE_.Count
                Form1.BackForwardNavigationListBox.Items.Add( _
                globalNavigationHistoryTreE_.Branch(counteR_).Syntax)
            Next

        End If

        Form1.BackForwardNavigationListBox.Left = Form1.PictureBox.Left + 3
        heighT_ = Form1.BackForwardNavigationListBox.ItemHeight
        ' Below 18 items the list gets one spare row plus 10 pixels, so 5 items of height 13 give
        ' 6 × 13 + 10 = 88. From 18 items on, the height is fixed at 17 rows, which is 221 pixels
        ' for that item height.
        If Form1.BackForwardNavigationListBox.Items.Count < 18 Then
            Form1.BackForwardNavigationListBox.Height = _
            (Form1.BackForwardNavigationListBox.Items.Count + 1) * heighT_ + 10
        Else
            Form1.BackForwardNavigationListBox.Height = (18 - 1) * heighT_
        End If
        ' The frame reaches from its own top to 3 pixels below the list's bottom, so it encloses
        ' the list whatever height was chosen above.
        Form1.PictureBox.Height = Form1.BackForwardNavigationListBox.Top - _
                                   Form1.PictureBox.Top + _
                                   Form1.BackForwardNavigationListBox.Height + 3
        ' The list is raised after the frame so it sits in front of it, then takes focus.
        If displaY_ Then
            Form1.PictureBox.BringToFront()
            Form1.PictureBox.Visible = True
            Form1.BackForwardNavigationListBox.BringToFront()
            Form1.BackForwardNavigationListBox.Visible = True
            Form1.BackForwardNavigationListBox.Focus()
        End If

        If globalExecutionTracingEnableD_ Then
            ProcessExecutionTracing("UpdateAndDisplayBackForwardListBox", False)
        End If

        'Return the calculated value
        UpdateAndDisplayBackForwardListBox = rtn_

    End Function


    ''' <summary>
    ''' Pushes a snapshot of the listview tree into the execution history, with the newest entry in
    ''' Branch(0), and adds it to ExecutionHistoryListView. When branchNamE_ is given it labels the
    ''' entry instead of the command box text. resetLeveL_ limits the snapshot: levels above it are
    ''' stored empty, the level equal to it keeps its items with the selection set to -1, and the
    ''' default 10 keeps every level with its selection.
    ''' </summary>
    Public Function CaptureExecutionHistory(Optional ByVal branchNamE_ As String = "", _
                                     Optional ByVal resetLeveL_ As Integer = 10) As Integer

        If globalExecutionTracingEnableD_ Then
            ProcessExecutionTracing("CaptureExecutionHistory", True)
        End If

        ' When capture is off nothing is recorded, but the flag is switched on at the end, so the
        ' next call does capture.
        If globalCaptureExecutionHistorY_ Then

            ' Duplicates are checked only against the newest entry, and only once the list has
            ' rows. Without a branch name the trimmed internal command strings are compared. With
            ' a name, the stored internal syntax must equal the name, which is also what a named
            ' entry stores.
            If Form1.ExecutionHistoryListView.Items.Count > 0 Then
                If Trim(globalExecutionHistoryTreE_.Branch(0).InternalSyntax) = _
                   Trim(globalInternalFinalCommandStrinG_) And Len(branchNamE_) = 0 Then
                    Exit Function
                End If

                If globalExecutionHistoryTreE_.Branch(0).InternalSyntax = _
                   branchNamE_ And Len(branchNamE_) > 0 Then
                    Exit Function
                End If
            End If
            '</VoidIdentical_>

            '<ShuffleHistoryDownward_>
            Dim counteR_ As Integer
            Dim targetSloT_ As Integer
            ' Slots are shifted from the top down so each is read before it is overwritten. Depth
            ' 5 copies 3 into 4, 2 into 3, 1 into 2 and 0 into 1, discarding the old slot 4; slot
            ' 0 keeps its old contents until it is rewritten below.
            For targetSloT_ = My.Settings.ExecutionHistoryDepth - 1 To 1 Step -1
                For counteR_ = 0 To 7
                    globalExecutionHistoryTreE_.Branch(targetSloT_).Level(counteR_) = _
                    globalExecutionHistoryTreE_.Branch(targetSloT_ - 1).Level(counteR_)
                Next
                globalExecutionHistoryTreE_.Branch(targetSloT_).InternalSyntax = _
                globalExecutionHistoryTreE_.Branch(targetSloT_ - 1).InternalSyntax
                globalExecutionHistoryTreE_.Branch(targetSloT_).Syntax = _
                globalExecutionHistoryTreE_.Branch(targetSloT_ - 1).Syntax
            Next
            '</ShuffleHistoryDownward_>

            '<CaptureNewEntrySection_>
            Dim deepestCopiedLeveL_ As Integer
            Dim newEntrySloT_ As Integer

            newEntrySloT_ = 0
            globalExecutionHistoryTreE_.Branch(newEntrySloT_).Level(0).CurrentlySelectedItemIndex = _
              globalCurrentMyListviewTreeIndeX_
            ' Level 1 is always copied, whatever resetLeveL_ is. deepestCopiedLeveL_ then follows
            ' the deepest level copied, which selects the listview read for the alias level.
            globalExecutionHistoryTreE_.Branch(newEntrySloT_).Level(1) = _
            CopyMyCommandItemCollection(1, False)
            deepestCopiedLeveL_ = 1

            ' Example with resetLeveL_ 3 and listviews 1 to 5 filled: level 2 is copied as is and
            ' level 3 is copied with no selection. Levels 4 to 6 are stored empty, and
            ' deepestCopiedLeveL_ ends at 3.
            If Form1.CommandsListView2.Items.Count > 0 And resetLeveL_ >= 2 Then
                globalExecutionHistoryTreE_.Branch(newEntrySloT_).Level(2) = _
                CopyMyCommandItemCollection(2, False)
                If resetLeveL_ = 2 Then
                    globalExecutionHistoryTreE_.Branch(newEntrySloT_).Level(2).CurrentlySelectedItemIndex = -1
                End If
                deepestCopiedLeveL_ = 2
            Else
                globalExecutionHistoryTreE_.Branch(newEntrySloT_).Level(2) = _
                ClearMyCommandItemCollection()
            End If

            If Form1.CommandsListView3.Items.Count > 0 And resetLeveL_ >= 3 Then
                globalExecutionHistoryTreE_.Branch(newEntrySloT_).Level(3) = _
                CopyMyCommandItemCollection(3, False)
                If resetLeveL_ = 3 Then
                    globalExecutionHistoryTreE_.Branch(newEntrySloT_).Level(3).CurrentlySelectedItemIndex = -1
                End If
                deepestCopiedLeveL_ = 3
            Else
                globalExecutionHistoryTreE_.Branch(newEntrySloT_).Level(3) = _
                ClearMyCommandItemCollection()
            End If

            If Form1.CommandsListView4.Items.Count > 0 And resetLeveL_ >= 4 Then
                globalExecutionHistoryTreE_.Branch(newEntrySloT_).Level(4) = _
                CopyMyCommandItemCollection(4, False)
                If resetLeveL_ = 4 Then
                    globalExecutionHistoryTreE_.Branch(newEntrySloT_).Level(4).CurrentlySelectedItemIndex = -1
                End If
                deepestCopiedLeveL_ = 4
            Else
                globalExecutionHistoryTreE_.Branch(newEntrySloT_).Level(4) = _
                ClearMyCommandItemCollection()
            End If

            If Form1.CommandsListView5.Items.Count > 0 And resetLeveL_ >= 5 Then
                globalExecutionHistoryTreE_.Branch(newEntrySloT_).Level(5) = _
                CopyMyCommandItemCollection(5, False)
                If resetLeveL_ = 5 Then
                    globalExecutionHistoryTreE_.Branch(newEntrySloT_).Level(5).CurrentlySelectedItemIndex = -1
                End If
                deepestCopiedLeveL_ = 5
            Else
                globalExecutionHistoryTreE_.Branch(newEntrySloT_).Level(5) = _
                ClearMyCommandItemCollection()
            End If

            If Form1.CommandsListView6.Items.Count > 0 And resetLeveL_ >= 6 Then
                globalExecutionHistoryTreE_.Branch(newEntrySloT_).Level(6) = _
                CopyMyCommandItemCollection(6, False)
                If resetLeveL_ = 6 Then
                    globalExecutionHistoryTreE_.Branch(newEntrySloT_).Level(6).CurrentlySelectedItemIndex = -1
                End If
                deepestCopiedLeveL_ = 6
            Else
                globalExecutionHistoryTreE_.Branch(newEntrySloT_).Level(6) = _
                ClearMyCommandItemCollection()
            End If

            '<ProcessSeventhLevels_>
            'unlimited alias-sub-commands
            If globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items.Count > 0 And resetLeveL_ >= 7 Then
                ' The alias level needs both items in the last commands listview and resetLeveL_
                ' of at least 7. resetLeveL_ 7 copies it with True as the second argument and
                ' clears its selection, matching how lower levels treat their reset level.
                If resetLeveL_ <> 7 Then
                    ' The alias level is read from the listview just after the deepest copied
                    ' level. With levels 1 to 3 filled, deepestCopiedLeveL_ is 3 and listview 4 is stored.
                    ' GoToExecutionHistory depends on this when it restores Level(7) at the
                    ' highest level plus one.
                    globalExecutionHistoryTreE_.Branch(newEntrySloT_).Level(7) = _
                     CopyMyCommandItemCollection(deepestCopiedLeveL_ + 1, False)
                Else
                    globalExecutionHistoryTreE_.Branch(newEntrySloT_).Level(7) = _
                     CopyMyCommandItemCollection(deepestCopiedLeveL_ + 1, True)
                    globalExecutionHistoryTreE_.Branch(newEntrySloT_).Level(7).CurrentlySelectedItemIndex = -1
                End If
            Else
                ' An empty collection here makes GoToExecutionHistory skip the alias level for
                ' this entry, since it replays only when Count > 0.
                globalExecutionHistoryTreE_.Branch(newEntrySloT_).Level(7) = _
                ClearMyCommandItemCollection()
            End If
            '</ProcessSeventhLevel_>

            If Len(branchNamE_) > 0 Then
                ' A named entry stores the name in both syntax fields, which is what the duplicate
                ' check at the top compares against.
                globalExecutionHistoryTreE_.Branch(newEntrySloT_).Syntax = branchNamE_
                globalExecutionHistoryTreE_.Branch(newEntrySloT_).InternalSyntax = branchNamE_
            Else
                ' Otherwise the row shows the trimmed command box text, while the internal command
                ' string is kept separately for the duplicate check.
                globalExecutionHistoryTreE_.Branch(newEntrySloT_).Syntax = Trim(Form1.CommandBox.Text)
                globalExecutionHistoryTreE_.Branch(newEntrySloT_).InternalSyntax = globalInternalFinalCommandStrinG_
            End If

            ' Called only after Branch(0) is fully written, because the view reads
            ' Branch(0).Syntax.
            Call UpdateExecutionHistoryView()
        End If

        'Indicate that history capture should take place henceforth
        globalCaptureExecutionHistorY_ = True

        If globalExecutionTracingEnableD_ Then
            ProcessExecutionTracing("CaptureExecutionHistory", False)
        End If

    End Function


    ''' <summary>
    ''' Adds Branch(0) of the execution history as the top row of ExecutionHistoryListView. Rows
    ''' stay in step with the branches as long as it runs once per capture. Returns 0.
    ''' </summary>
    Public Function UpdateExecutionHistoryView() As Integer

        If globalExecutionTracingEnableD_ Then
            ProcessExecutionTracing("UpdateExecutionHistoryView", True)
        End If

        Dim rtn_ As Integer
        Dim firsTcolor_ As Color = color.FromArgb(68, 68, 68)
        Dim seconDcolor_ As Color = color.FromArgb(55, 55, 55)
        ' Static, so the flag persists across calls and rows alternate between the two greys in
        ' insertion order; the first row ever inserted gets (68, 68, 68).
        Static normalized_ As Boolean = True
        Dim calC_ As Color

        If normalized_ Then
            calC_ = firsTcolor_
            normalized_ = False
        Else
            normalized_ = True
            calC_ = seconDcolor_
        End If

        ' Inserting at index 0 keeps the newest entry at the top, matching Branch(0) as the newest
        ' slot.
        Form1.ExecutionHistoryListView.Items.Insert(0, globalExecutionHistoryTreE_.Branch(0).Syntax)
        Form1.ExecutionHistoryListView.Items(0).BackColor = calC_
        Form1.ExecutionHistoryListView.EnsureVisible(0)

        ' One removal per call is enough because one row was just added. With depth 20, the 21st
        ' row, at index 20, is dropped.
        If Form1.ExecutionHistoryListView.Items.Count > My.Settings.ExecutionHistoryDepth Then
            Form1.ExecutionHistoryListView.Items.RemoveAt(My.Settings.ExecutionHistoryDepth)
        End If

        ' Enabled because the list now has at least one row.
        Form1.ClearHistoryWindowToolStripMenuItem.Enabled = True

        If globalExecutionTracingEnableD_ Then
            ProcessExecutionTracing("UpdateExecutionHistoryView", False)
        End If

        'Return the calculated value
        UpdateExecutionHistoryView = rtn_
    End Function


    ''' <summary>
    ''' Uses the previously selected index stored for listviewLeveL_ to choose an action. When it is
    ''' not -1, a full CaptureNavigationHistory runs. Otherwise a pending back/forward position is
    ''' abandoned. Returns 0.
    ''' </summary>
    Public Function ProcessCommandsListviewsNavHistoryCapture(ByVal listviewLeveL_ As Integer) As Integer

        If globalExecutionTracingEnableD_ Then
            ProcessExecutionTracing("ProcessCommandsListviewsNavHistoryCapture", True)
        End If

        'Capture navigation history if commands listview selected index has changed
        If globalIndexOfPreviouslySelectedItemInListvieW_(listviewLeveL_) <> -1 Then
            '<CaptureNavigationHistory_>
            Call CaptureNavigationHistory()
            '</CaptureNavigationHistory_>
        Else
            '<AbandonNavigationHistoryReversal_>
            'If navigation history capture is in progress but an item other
            'than the selected one is clicked, abandon any navigation history reversal
            'needs as it is invalidated by new actions
            If globalCaptureNavigationHistorY_ And Not globalExposingAndPopulatinG_ _
                And globalNavigationHistoryPositioN_ > -1 Then
                ' This cut keeps one entry fewer than the cut in CaptureNavigationHistory:
                ' position 4 gives Count 3, dropping the entry being viewed as well as the newer
                ' ones.
                globalNavigationHistoryTreE_.Count = globalNavigationHistoryPositioN_ - 1
                globalNavigationHistoryPositioN_ = -1
                globalUpdateNavigationHistoryControlS_ = True
            End If
            '</AbandonNavigationHistoryReversal_>
        End If

        If globalExecutionTracingEnableD_ Then
            ProcessExecutionTracing("ProcessCommandsListviewsNavHistoryCapture", False)
        End If

        'Return the calculated value
        ProcessCommandsListviewsNavHistoryCapture = Nothing
    End Function

#End Region

End Module
