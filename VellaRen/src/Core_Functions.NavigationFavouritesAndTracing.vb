' Keeps the in-memory command tree, the user's favourites and an execution trace up to date, and
' persists a counter in the registry. Option Compare Text makes every plain `=` string comparison
' here ignore case, including the UUID matches against list view tags. Favourites are flat strings
' built by InsertObjectIntoSring and read or edited by GetObjectFromString and
' ReplaceObjectInString. AddFavourite then rebuilds the list view and uses the UUID lookups to map
' between a settings entry and its list view row. ProcessExecutionTracing must be called in
' balanced enter/exit pairs, as at the start and end of SetCurrentMyCommandTreeNavigation, or the
' trace indentation drifts.
Option Compare Text

Partial Module Core_Functions

    ''' <summary>
    ''' Writes an edited branch back into myCommandsTreE_(currentTreE_) at depth leveL_, reaching it
    ''' through selectedIndiceS(1) to selectedIndiceS(leveL_ - 1); element 0 is never read. For
    ''' example, level 3 with indices {x, 2, 5} targets Item(2).Sub.Item(5).Sub. Levels outside 1 to
    ''' 7 write nothing. The return value is never assigned, so it is always 0.
    ''' </summary>
    Public Function SetCurrentMyCommandTreeNavigation(ByVal currentTreE_ As Integer, ByVal leveL_ As Integer, ByVal selectedIndiceS() As Integer, ByVal brancH_ As alnerel.MyCommandItemCollection, Optional ByVal updateSharedItemS_ As Boolean = True, Optional ByVal setSelectedIndicesOnlY_ As Boolean = False) As Integer

        ' Paired with the exit call at the end so the trace indentation returns to its starting
        ' depth.
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("SetCurrentMyCommandTreeNavigation")

        Dim loop_ As Integer
        Dim branchtemp_ As alnerel.MyCommandItemCollection
        ' Each case repeats the same three steps at a deeper path: copy the items unless only
        ' indices are wanted, then copy CurrentlySelectedItemIndex and ParentName.
        Select Case leveL_
            Case 1
                ' When setSelectedIndicesOnlY_ is True, items are left untouched and only the
                ' selection index and parent name are copied.
                If setSelectedIndicesOnlY_ = False Then
                    For loop_ = 0 To brancH_.Count - 1
                        ' The result of CopyModifiableMyCommandItemProperties replaces the target
                        ' item, which is also passed in as the base. The target collection must
                        ' have at least brancH_.Count items.
                        myCommandsTreE_(currentTreE_).Item(loop_) = CopyModifiableMyCommandItemProperties(brancH_.Item(loop_), myCommandsTreE_(currentTreE_).Item(loop_), False)
                        ' `And` evaluates both operands, but both are plain reads. Items in a
                        ' shared values group (index above 0) are propagated to their group unless
                        ' updateSharedItemS_ is False.
                        If (brancH_.Item(loop_).SharedValuesGroupIndex > 0) And (updateSharedItemS_) Then
                            ProcessSharedItems(brancH_.Item(loop_), True)
                        End If
                    Next
                End If
                myCommandsTreE_(currentTreE_).CurrentlySelectedItemIndex = brancH_.CurrentlySelectedItemIndex
                myCommandsTreE_(currentTreE_).ParentName = brancH_.ParentName
            Case 2
                If setSelectedIndicesOnlY_ = False Then
                    ' branchtemp_ holds the target collection, so the loop can pass each existing
                    ' item without walking the path again.
                    branchtemp_ = myCommandsTreE_(currentTreE_).Item(selectedIndiceS(1)).SubCommandsCollection
                    For loop_ = 0 To brancH_.Count - 1
                        myCommandsTreE_(currentTreE_).Item(selectedIndiceS(1)).SubCommandsCollection.Item(loop_) = CopyModifiableMyCommandItemProperties(brancH_.Item(loop_), branchtemp_.Item(loop_), False)
                        If (brancH_.Item(loop_).SharedValuesGroupIndex > 0) And (updateSharedItemS_) Then
                            ProcessSharedItems(brancH_.Item(loop_), True)
                        End If
                    Next
                End If
                myCommandsTreE_(currentTreE_).Item(selectedIndiceS(1)).SubCommandsCollection.CurrentlySelectedItemIndex = brancH_.CurrentlySelectedItemIndex
                myCommandsTreE_(currentTreE_).Item(selectedIndiceS(1)).SubCommandsCollection.ParentName = brancH_.ParentName
            Case 3
                If setSelectedIndicesOnlY_ = False Then
                    branchtemp_ = myCommandsTreE_(currentTreE_).Item(selectedIndiceS(1)).SubCommandsCollection.Item(selectedIndiceS(2)).SubCommandsCollection

                    For loop_ = 0 To brancH_.Count - 1
                        myCommandsTreE_(currentTreE_).Item(selectedIndiceS(1)).SubCommandsCollection.Item(selectedIndiceS(2)).SubCommandsCollection.Item(loop_) = CopyModifiableMyCommandItemProperties(brancH_.Item(loop_), branchtemp_.Item(loop_), False)
                        If (brancH_.Item(loop_).SharedValuesGroupIndex > 0) And (updateSharedItemS_) Then
                            ProcessSharedItems(brancH_.Item(loop_), True)
                        End If
                    Next
                End If
                myCommandsTreE_(currentTreE_).Item(selectedIndiceS(1)).SubCommandsCollection.Item(selectedIndiceS(2)).SubCommandsCollection.CurrentlySelectedItemIndex = brancH_.CurrentlySelectedItemIndex
                myCommandsTreE_(currentTreE_).Item(selectedIndiceS(1)).SubCommandsCollection.Item(selectedIndiceS(2)).SubCommandsCollection.ParentName = brancH_.ParentName
            Case 4
                If setSelectedIndicesOnlY_ = False Then
                    branchtemp_ = myCommandsTreE_(currentTreE_).Item(selectedIndiceS(1)).SubCommandsCollection.Item(selectedIndiceS(2)).SubCommandsCollection.Item(selectedIndiceS(3)).SubCommandsCollection
                    For loop_ = 0 To brancH_.Count - 1
                        myCommandsTreE_(currentTreE_).Item(selectedIndiceS(1)).SubCommandsCollection.Item(selectedIndiceS(2)).SubCommandsCollection.Item(selectedIndiceS(3)).SubCommandsCollection.Item(loop_) = CopyModifiableMyCommandItemProperties(brancH_.Item(loop_), branchtemp_.Item(loop_), False)
                        If (brancH_.Item(loop_).SharedValuesGroupIndex > 0) And (updateSharedItemS_) Then
                            ProcessSharedItems(brancH_.Item(loop_), True)
                        End If
                    Next
                End If
                myCommandsTreE_(currentTreE_).Item(selectedIndiceS(1)).SubCommandsCollection.Item(selectedIndiceS(2)).SubCommandsCollection.Item(selectedIndiceS(3)).SubCommandsCollection.CurrentlySelectedItemIndex = brancH_.CurrentlySelectedItemIndex
                myCommandsTreE_(currentTreE_).Item(selectedIndiceS(1)).SubCommandsCollection.Item(selectedIndiceS(2)).SubCommandsCollection.Item(selectedIndiceS(3)).SubCommandsCollection.ParentName = brancH_.ParentName
            Case 5
                If setSelectedIndicesOnlY_ = False Then
                    branchtemp_ = myCommandsTreE_(currentTreE_).Item(selectedIndiceS(1)).SubCommandsCollection.Item(selectedIndiceS(2)).SubCommandsCollection.Item(selectedIndiceS(3)).SubCommandsCollection.Item(selectedIndiceS(4)).SubCommandsCollection
                    For loop_ = 0 To brancH_.Count - 1
                        myCommandsTreE_(currentTreE_).Item(selectedIndiceS(1)).SubCommandsCollection.Item(selectedIndiceS(2)).SubCommandsCollection.Item(selectedIndiceS(3)).SubCommandsCollection.Item(selectedIndiceS(4)).SubCommandsCollection.Item(loop_) = CopyModifiableMyCommandItemProperties(brancH_.Item(loop_), branchtemp_.Item(loop_), False)
                        If (brancH_.Item(loop_).SharedValuesGroupIndex > 0) And (updateSharedItemS_) Then
                            ProcessSharedItems(brancH_.Item(loop_), True)
                        End If
                    Next
                End If
                myCommandsTreE_(currentTreE_).Item(selectedIndiceS(1)).SubCommandsCollection.Item(selectedIndiceS(2)).SubCommandsCollection.Item(selectedIndiceS(3)).SubCommandsCollection.Item(selectedIndiceS(4)).SubCommandsCollection.CurrentlySelectedItemIndex = brancH_.CurrentlySelectedItemIndex
                myCommandsTreE_(currentTreE_).Item(selectedIndiceS(1)).SubCommandsCollection.Item(selectedIndiceS(2)).SubCommandsCollection.Item(selectedIndiceS(3)).SubCommandsCollection.Item(selectedIndiceS(4)).SubCommandsCollection.ParentName = brancH_.ParentName
            Case 6
                If setSelectedIndicesOnlY_ = False Then
                    branchtemp_ = myCommandsTreE_(currentTreE_).Item(selectedIndiceS(1)).SubCommandsCollection.Item(selectedIndiceS(2)).SubCommandsCollection.Item(selectedIndiceS(3)).SubCommandsCollection.Item(selectedIndiceS(4)).SubCommandsCollection.Item(selectedIndiceS(5)).SubCommandsCollection
                    For loop_ = 0 To brancH_.Count - 1
                        myCommandsTreE_(currentTreE_).Item(selectedIndiceS(1)).SubCommandsCollection.Item(selectedIndiceS(2)).SubCommandsCollection.Item(selectedIndiceS(3)).SubCommandsCollection.Item(selectedIndiceS(4)).SubCommandsCollection.Item(selectedIndiceS(5)).SubCommandsCollection.Item(loop_) = CopyModifiableMyCommandItemProperties(brancH_.Item(loop_), branchtemp_.Item(loop_), False)
                        If (brancH_.Item(loop_).SharedValuesGroupIndex > 0) And (updateSharedItemS_) Then
                            ProcessSharedItems(brancH_.Item(loop_), True)
                        End If
                    Next
                End If
                myCommandsTreE_(currentTreE_).Item(selectedIndiceS(1)).SubCommandsCollection.Item(selectedIndiceS(2)).SubCommandsCollection.Item(selectedIndiceS(3)).SubCommandsCollection.Item(selectedIndiceS(4)).SubCommandsCollection.Item(selectedIndiceS(5)).SubCommandsCollection.CurrentlySelectedItemIndex = brancH_.CurrentlySelectedItemIndex
                myCommandsTreE_(currentTreE_).Item(selectedIndiceS(1)).SubCommandsCollection.Item(selectedIndiceS(2)).SubCommandsCollection.Item(selectedIndiceS(3)).SubCommandsCollection.Item(selectedIndiceS(4)).SubCommandsCollection.Item(selectedIndiceS(5)).SubCommandsCollection.ParentName = brancH_.ParentName
            Case 7
                If setSelectedIndicesOnlY_ = False Then
                    branchtemp_ = myCommandsTreE_(currentTreE_).Item(selectedIndiceS(1)).SubCommandsCollection.Item(selectedIndiceS(2)).SubCommandsCollection.Item(selectedIndiceS(3)).SubCommandsCollection.Item(selectedIndiceS(4)).SubCommandsCollection.Item(selectedIndiceS(5)).SubCommandsCollection.Item(selectedIndiceS(6)).SubCommandsCollection
                    For loop_ = 0 To brancH_.Count - 1
                        myCommandsTreE_(currentTreE_).Item(selectedIndiceS(1)).SubCommandsCollection.Item(selectedIndiceS(2)).SubCommandsCollection.Item(selectedIndiceS(3)).SubCommandsCollection.Item(selectedIndiceS(4)).SubCommandsCollection.Item(selectedIndiceS(5)).SubCommandsCollection.Item(selectedIndiceS(6)).SubCommandsCollection.Item(loop_) = CopyModifiableMyCommandItemProperties(brancH_.Item(loop_), branchtemp_.Item(loop_), False)
                        If (brancH_.Item(loop_).SharedValuesGroupIndex > 0) And (updateSharedItemS_) Then
                            ProcessSharedItems(brancH_.Item(loop_), True)
                        End If
                    Next
                End If
                myCommandsTreE_(currentTreE_).Item(selectedIndiceS(1)).SubCommandsCollection.Item(selectedIndiceS(2)).SubCommandsCollection.Item(selectedIndiceS(3)).SubCommandsCollection.Item(selectedIndiceS(4)).SubCommandsCollection.Item(selectedIndiceS(5)).SubCommandsCollection.Item(selectedIndiceS(6)).SubCommandsCollection.CurrentlySelectedItemIndex = brancH_.CurrentlySelectedItemIndex
                myCommandsTreE_(currentTreE_).Item(selectedIndiceS(1)).SubCommandsCollection.Item(selectedIndiceS(2)).SubCommandsCollection.Item(selectedIndiceS(3)).SubCommandsCollection.Item(selectedIndiceS(4)).SubCommandsCollection.Item(selectedIndiceS(5)).SubCommandsCollection.Item(selectedIndiceS(6)).SubCommandsCollection.ParentName = brancH_.ParentName
        End Select

        ' Exit half of the trace pair. It is reached only if no step above threw.
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("SetCurrentMyCommandTreeNavigation", False)

    End Function

    ''' <summary>
    ''' Stores a new favourite as one tagged string in My.Settings.Favourites and selects its row.
    ''' Returns 1 on success and 0 on invalid rank or a declined replacement. It also returns 0, the
    ''' default for an unassigned Integer, when the list is already at MaximumFavouriteItems.
    ''' </summary>
    Public Function AddFavourite(ByVal descriptioN_ As String, ByVal syntaX_ As String, ByVal categorY_ As String, _
                                 ByVal ranK_ As String) As Integer
        Dim strings_(4), strin1_, strin2_, strin3_, strin4_ As String, Loop_ As Integer, listviewindexpointer_ As Integer
        If My.Settings.Favourites.Count < My.Settings.MaximumFavouriteItems Then

            ' An empty rank becomes "0" so that the IsNumeric check below passes.
            If Len(ranK_) = 0 Then ranK_ = "0" 'parameter must be provided even if its empty

            If Not IsNumeric(ranK_) Then
                MsgBox("The Executions / Rank Provided is Invalid. Please Provide a Number.")
                Return 0
            End If

            strin1_ = InsertObjectIntoSring("Description", "", descriptioN_)
            strin2_ = InsertObjectIntoSring("Syntax", "", syntaX_)
            'insert padding
            For Loop_ = 1 To 10 - Len(ranK_)
                ' Left-pads the rank with zeros to ten characters, e.g. "42" runs the loop 8 times
                ' and becomes "0000000042". A rank of ten or more characters is left as is.
                ranK_ = "0" & ranK_
            Next
            strin3_ = InsertObjectIntoSring("Rank", "", ranK_) 'executions padded from the left with zeros
            ' The UUID is the text of a Rnd() value. It is the key that links a settings entry to
            ' its list view row through the item's Tag.
            strin4_ = InsertObjectIntoSring("UUID", "", Rnd().ToString)
            strings_(0) = InsertObjectIntoSring("Category", "", categorY_)
            For Loop_ = 0 To My.Settings.Favourites.Count - 1

                ' On a collision a new value is drawn and Loop_ is set to -1, so Next brings it
                ' back to 0 and the scan restarts from the first entry. It ends only when no entry
                ' contains the current UUID segment.
                If InStr(My.Settings.Favourites.Item(Loop_), strin4_, CompareMethod.Text) > 0 Then
                    strin4_ = InsertObjectIntoSring("UUID", "", Rnd().ToString)
                    Loop_ = -1
                End If

            Next
            For Loop_ = 0 To My.Settings.Favourites.Count - 1

                ' strin1_ includes both tags, so this matches the whole description field without
                ' regard to case, not just a prefix of it.
                If InStr(My.Settings.Favourites.Item(Loop_), strin1_, CompareMethod.Text) > 0 Then
                    'the item already exists

                    If MsgBox("The Description or Friendly Name Provided Already Exists. Select Yes to Replace the Existing Item. Select No to Specify Another Name or Description", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' Only the first matching entry is removed. Exit For stops the scan, so a
                        ' later duplicate stays.
                        My.Settings.Favourites.Remove(My.Settings.Favourites.Item(Loop_))
                        Exit For
                    Else
                        Return 0
                    End If

                End If
            Next

            ' Record layout is Description, Syntax, Rank, UUID, Category, each wrapped in its own
            ' tags.
            My.Settings.Favourites.Add(strin1_ & strin2_ & strin3_ & strin4_ & strings_(0))
            ' The list view is rebuilt first so that the row lookup below sees the new entry.
            ProcessAndDisplayFavourites()
            ' Passing only the UUID segment is enough, because GetObjectFromString pulls the value
            ' out of any string that carries the tags.
            listviewindexpointer_ = GetListviewIndexForFavouriteCollectionItem(strin4_)
            If listviewindexpointer_ <> -1 Then
                'select the item just added
                Form1.FavouritesListView.Items(listviewindexpointer_).Selected = True
            End If

            Return 1

        End If

    End Function

    ''' <summary>
    ''' Produces "&lt;&lt;tag&gt;&gt;" + trimmed value + "&lt;&lt;/tag&gt;&gt;" + trimmed tail.
    ''' Callers pass an empty tail to get a single segment and concatenate segments themselves.
    ''' </summary>
    Public Function InsertObjectIntoSring(ByVal taG_ As String, ByVal strinG_ As String, ByVal objecT_ As String) As String
        Return "<<" & taG_ & ">>" & Trim(objecT_) & "<</" & taG_ & ">>" & Trim(strinG_)
    End Function

    ''' <summary>
    ''' Returns the text between the first opening tag and the first closing tag of taG_, or "" if
    ''' either is absent. For "&lt;&lt;Rank&gt;&gt;0000000042&lt;&lt;/Rank&gt;&gt;" the opening tag
    ''' is at 1, so the value starts at 9, the closing tag is at 19, and Mid(s, 9, 10) gives
    ''' "0000000042".
    ''' </summary>
    Public Function GetObjectFromString(ByVal taG_ As String, ByVal strinG_ As String) As String
        Dim pointeR_, startpointeR_, lengtH_ As Integer
        pointeR_ = InStr(strinG_, "<<" & taG_ & ">>", CompareMethod.Text)
        If pointeR_ > 0 Then
            startpointeR_ = pointeR_ + Len("<<" & taG_ & ">>")
        Else
            Return ""
        End If

        pointeR_ = InStr(strinG_, "<</" & taG_ & ">>", CompareMethod.Text)
        If pointeR_ > 0 Then
            lengtH_ = pointeR_ - startpointeR_
        Else
            Return ""
        End If

        Return Mid(strinG_, startpointeR_, lengtH_)
    End Function

    ''' <summary>
    ''' Replaces the whole tagged segment, tags included, so replacemenT_ must carry its own tags,
    ''' usually from InsertObjectIntoSring. Returns "" rather than the input when a tag is missing.
    ''' </summary>
    Public Function ReplaceObjectInString(ByVal taG_ As String, ByVal strinG_ As String, ByVal replacemenT_ As String) As String
        Dim pointeR_, startpointeR_, endpointeR_ As Integer

        pointeR_ = InStr(strinG_, "<<" & taG_ & ">>", CompareMethod.Text)
        If pointeR_ > 0 Then
            startpointeR_ = pointeR_
        Else
            Return ""

        End If

        pointeR_ = InStr(strinG_, "<</" & taG_ & ">>", CompareMethod.Text)
        If pointeR_ > 0 Then
            endpointeR_ = pointeR_ + Len("<</" & taG_ & ">>")
        Else
            Return ""
        End If

        ' For "<<A>>x<</A>>rest" the start is 1 and the end is 7 + 6 = 13, so the result is
        ' replacemenT_ followed by "rest".
        Return Mid(strinG_, 1, startpointeR_ - 1) & replacemenT_ & Mid(strinG_, endpointeR_)

    End Function

    ''' <summary>
    ''' Maps the first selected list view row to its position in My.Settings.Favourites by comparing
    ''' UUIDs, or returns -1 if none matches. At least one row must be selected, since
    ''' SelectedItems.Item(0) is read on every pass.
    ''' </summary>
    Public Function GetFavouriteCollectionIndexForCurrentlySelectedFavouritesListviewItem() As Integer
        Dim Loop_ As Integer
        With Form1.FavouritesListView
            For Loop_ = 0 To My.Settings.Favourites.Count - 1
                If GetObjectFromString("UUID", My.Settings.Favourites.Item(Loop_)) = .SelectedItems.Item(0).Tag.ToString Then
                    Return Loop_
                End If
            Next
            Return -1
        End With
    End Function

    ''' <summary>
    ''' Inverse of the lookup above. It takes a string holding a UUID segment and returns the list
    ''' view row whose Tag equals it, or -1.
    ''' </summary>
    Public Function GetListviewIndexForFavouriteCollectionItem(ByVal iteM_ As String) As Integer
        Dim Loop_ As Integer, UUuid_ As String
        With Form1.FavouritesListView
            UUuid_ = GetObjectFromString("UUID", iteM_)
            For Loop_ = 0 To .Items.Count - 1
                If UUuid_ = CStr(.Items(Loop_).Tag) Then Return Loop_
            Next
            Return -1
        End With
    End Function

    ''' <summary>
    ''' Writes the limit minus valuE_ under the fixed value name, so GetRemainingExecutions, which
    ''' subtracts again, returns valuE_. No return value is assigned.
    ''' </summary>
    Public Function SetRemainingExecutions(ByVal valuE_ As Integer) As Integer
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software", "0013243", CStr(globalEvaluationExecutionLimiT_ - valuE_))
    End Function

    Public Function GetRemainingExecutions() As Integer
        ' A missing value reads as 0, giving the full limit.
        GetRemainingExecutions = globalEvaluationExecutionLimiT_ - CInt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software", "0013243", 0))
    End Function

    ''' <summary>
    ''' Appends one trace line per call. On entry it writes at the current depth and then indents,
    ''' and on exit it outdents before writing. With a step of 4 and a start of 0, the pair writes
    ''' "0 --&gt; X" and "0 &lt;-- X", with inner calls shown at 4.
    ''' </summary>
    Public Function ProcessExecutionTracing(ByVal callingFunctioN_ As String, Optional ByVal entereD_ As Boolean = True) As Integer
        If entereD_ Then
            ' PadLeft widens the indentation string to at least the current depth with leading
            ' spaces, and the depth number is printed after it.
            Form1.ExecutionTracingTextBox2.Text &= globalETIndentationStrinG_.PadLeft(globalETIndentationDeptH_) & globalETIndentationDeptH_ & " --> " & callingFunctioN_ & vbCrLf
            globalETIndentationDeptH_ += globalETTabStepS_
        Else
            globalETIndentationDeptH_ -= globalETTabStepS_
            Form1.ExecutionTracingTextBox2.Text &= globalETIndentationStrinG_.PadLeft(globalETIndentationDeptH_) & "" & globalETIndentationDeptH_ & " <-- " & callingFunctioN_ & vbCrLf
        End If
    End Function

End Module
