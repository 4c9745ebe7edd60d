' Looks up related word forms in the dictionary table, and runs the edit-menu actions and
' command-tree lookups for the main form. The cut, copy and paste functions act only on whichever
' of the form's input box, command box or execution-history list has focus. The two tree helpers
' walk the command tree along the rows selected in CommandsListView1 to CommandsListView6. They
' use shared module state: the current tree index, the array of selected rows per listview, and
' each row's Tag, whose MyCommandItemIndex gives the item's position in its collection. A deeper
' level can only be resolved once every shallower listview has a valid selection, because each
' path is rebuilt from all of them. Option Compare Text makes the plain string comparisons below
' case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module Core_Functions
#Region "Get suggested words from database"
    ''' <summary>
    ''' Returns the other forms of a word as one comma-joined string, or an empty string when no row
    ''' matches. Up to sixteen filters run on the Dictionary table in a fixed order, and the first
    ''' one that yields rows wins. Only that match's first row is then split into words. For
    ''' example, if Word holds "run,ran,runs", searching "ran" fails "ran,%", matches "%,ran,%", and
    ''' the result is "run,runs" followed by the other forms held in that row's remaining columns.
    ''' </summary>
    Public Function GetSuggestedWordsFromDatabase(ByVal mainWorD_ As String) As String
        Dim globalSearchDictioarYDataRows As DataRow()
        Dim mainStringValue As String
        Dim mainCompareString As String
        Dim mainStringIndeX_ As Integer
        Dim mainColLen As Integer
        Dim returnStringValue As String
        ' Single quotes are doubled because the word is pasted inside a quoted literal of a
        ' DataTable.Select filter expression. An unescaped quote would end the literal early and
        ' break the filter.
        Dim mainSearchWorD_ As String = Replace(mainWorD_, "'", "''")

        ' The search term presumably must exist as the first word in the word list
        '  use the like pattern "searchterm,%"
        '
        ' The search term presumably must exist as the a word in the middle of the word list
        '  (may be first word if it follows a blank entry)
        '  use like pattern "%,searchterm,%"
        '
        ' The search term presumably must exist as the a word at the backend of the word list
        '  use the like pattern "%,searchterm"
        '
        ' The search term presumably must exist alone in the word list
        '  use the like pattern "searchterm"

        returnStringValue = ""
        ' This value is set here and never read later in the function.
        mainColLen = 0 'takes no account of suggestdwords col

        ' The four filters on each column follow the order of the note above: first item, middle
        ' item, last item, then the whole value. The "%," and ",%" anchors stop a search for "ran"
        ' from matching inside a longer item such as "brand".
        globalSearchDictioarYDataRows = Form1.SearchDictDataSet.Tables("Dictionary").Select("Word LIKE '" & mainSearchWorD_ & ",%'")
        If globalSearchDictioarYDataRows.Length = 0 Then
            globalSearchDictioarYDataRows = Form1.SearchDictDataSet.Tables("Dictionary").Select("Word LIKE '%," & mainSearchWorD_ & ",%'")
        End If
        If globalSearchDictioarYDataRows.Length = 0 Then
            globalSearchDictioarYDataRows = Form1.SearchDictDataSet.Tables("Dictionary").Select("Word LIKE '%," & mainSearchWorD_ & "'")
        End If
        If globalSearchDictioarYDataRows.Length = 0 Then
            globalSearchDictioarYDataRows = Form1.SearchDictDataSet.Tables("Dictionary").Select("Word LIKE '" & mainSearchWorD_ & "'")
        End If

        ' These filters are reached only when no Word filter found anything. The same four-pattern
        ' order is then tried on the Plural column.
        If globalSearchDictioarYDataRows.Length = 0 Then
            globalSearchDictioarYDataRows = Form1.SearchDictDataSet.Tables("Dictionary").Select("Plural LIKE '" & mainSearchWorD_ & ",%'")
        End If
        If globalSearchDictioarYDataRows.Length = 0 Then
            globalSearchDictioarYDataRows = Form1.SearchDictDataSet.Tables("Dictionary").Select("Plural LIKE '%," & mainSearchWorD_ & ",%'")
        End If
        If globalSearchDictioarYDataRows.Length = 0 Then
            globalSearchDictioarYDataRows = Form1.SearchDictDataSet.Tables("Dictionary").Select("Plural LIKE '%," & mainSearchWorD_ & "'")
        End If
        If globalSearchDictioarYDataRows.Length = 0 Then
            globalSearchDictioarYDataRows = Form1.SearchDictDataSet.Tables("Dictionary").Select("Plural LIKE '" & mainSearchWorD_ & "'")
        End If

        ' Reached only when neither Word nor Plural matched.
        If globalSearchDictioarYDataRows.Length = 0 Then
            globalSearchDictioarYDataRows = Form1.SearchDictDataSet.Tables("Dictionary").Select("PresentParticiple LIKE '" & mainSearchWorD_ & ",%'")
        End If
        If globalSearchDictioarYDataRows.Length = 0 Then
            globalSearchDictioarYDataRows = Form1.SearchDictDataSet.Tables("Dictionary").Select("PresentParticiple LIKE '%," & mainSearchWorD_ & ",%'")
        End If
        If globalSearchDictioarYDataRows.Length = 0 Then
            globalSearchDictioarYDataRows = Form1.SearchDictDataSet.Tables("Dictionary").Select("PresentParticiple LIKE '%," & mainSearchWorD_ & "'")
        End If
        If globalSearchDictioarYDataRows.Length = 0 Then
            globalSearchDictioarYDataRows = Form1.SearchDictDataSet.Tables("Dictionary").Select("PresentParticiple LIKE '" & mainSearchWorD_ & "'")
        End If

        ' This is the last column searched. If these filters also return nothing, the function
        ' falls through and returns an empty string.
        If globalSearchDictioarYDataRows.Length = 0 Then
            globalSearchDictioarYDataRows = Form1.SearchDictDataSet.Tables("Dictionary").Select("ThirdPersonPresentSingular LIKE '" & mainSearchWorD_ & ",%'")
        End If
        If globalSearchDictioarYDataRows.Length = 0 Then
            globalSearchDictioarYDataRows = Form1.SearchDictDataSet.Tables("Dictionary").Select("ThirdPersonPresentSingular LIKE '%," & mainSearchWorD_ & ",%'")
        End If
        If globalSearchDictioarYDataRows.Length = 0 Then
            globalSearchDictioarYDataRows = Form1.SearchDictDataSet.Tables("Dictionary").Select("ThirdPersonPresentSingular LIKE '%," & mainSearchWorD_ & "'")
        End If
        If globalSearchDictioarYDataRows.Length = 0 Then
            globalSearchDictioarYDataRows = Form1.SearchDictDataSet.Tables("Dictionary").Select("ThirdPersonPresentSingular LIKE '" & mainSearchWorD_ & "'")
        End If


        ' When several rows match, only the first one returned by Select is used; any other
        ' matching rows are ignored.
        If globalSearchDictioarYDataRows.Length > 0 Then
            Dim mainColOnE As Integer
            mainStringValue = "" : mainCompareString = ""
            ' Reads the first four columns of the row by position, which assumes the table's
            ' column order starts with its four word-form columns. Option Strict Off lets each
            ' item be assigned to a String without an explicit conversion.
            For mainColOnE = 0 To 3
                ' Each column is processed on its own, so a word that appears in two columns is
                ' added twice; only the searched word itself is skipped.
                mainStringValue = globalSearchDictioarYDataRows(0).Item(mainColOnE)
                If VB.Len(mainStringValue) > 0 Then
                    ' GetCharacterSeparatedValue is called with a 1-based piece number, so the
                    ' counter is reset to zero and then raised before each call.
                    mainStringIndeX_ = 0
                    ' This loop has no fixed limit. Its only exit is the Exit Do taken when a
                    ' piece comes back empty.
                    Do While 1 = 1
                        mainStringIndeX_ = mainStringIndeX_ + 1
                        mainCompareString = GetCharacterSeparatedValue(",", mainStringValue, mainStringIndeX_, 0, 0)
                        ' An empty piece is taken as the end of the list. Any words after an empty
                        ' entry, such as the "c" in "a,,c", are therefore never reached.
                        If VB.Len(mainCompareString) > 0 Then
                            'prevent duplicates appearing on the list
                            If mainWorD_ <> mainCompareString Then
                                ' Under Option Compare Text the check just above is
                                ' case-insensitive, so "Run" is dropped when searching "run". The
                                ' comma is added only between words, so the result never starts
                                ' with one.
                                If Len(returnStringValue) > 0 Then
                                    returnStringValue = returnStringValue & "," & mainCompareString
                                Else
                                    returnStringValue = returnStringValue & mainCompareString
                                End If
                            End If
                        Else
                            Exit Do
                        End If
                    Loop
                End If
            Next
        End If

        ' Both the function-name assignment and the Return give the same value. When no filter
        ' matched, the result is an empty string.
        GetSuggestedWordsFromDatabase = returnStringValue
        Return returnStringValue
    End Function

#End Region


#Region "intervening menu related functions"



    ''' <summary>
    ''' Each call gives a separate new MyCommandItem, so callers never share an instance through
    ''' this function.
    ''' </summary>
    Public Function InitializeMyCommandItem() As alnerel.MyCommandItem
        Return New alnerel.MyCommandItem
    End Function



    ''' <summary>
    ''' Does nothing unless the multi-line input box has focus. With no selection, the whole text is
    ''' selected, cut and then deselected, which empties the box. With a selection, only that part
    ''' is cut.
    ''' </summary>
    Public Function CutText() As Integer

        If Form1.MultiInputText.Focused Then
            If Form1.MultiInputText.SelectionLength = 0 Then
                'select all
                Form1.MultiInputText.SelectAll()
                Form1.MultiInputText.Cut()
                Form1.MultiInputText.DeselectAll()
            Else
                Form1.MultiInputText.Cut()
            End If
            ' Runs after any cut so the last-commands listview reflects the changed input text;
            ' all four flags are passed as False.
            ProcessLastCommandsListView(False, False, False, False)
        End If

    End Function
    ''' <summary>
    ''' Copies from whichever of three controls has focus and does nothing otherwise. In the input
    ''' box an empty selection copies all of the text. In the command box the text comes from the
    ''' internal command string, not the box's own Text. In the history list it comes from the
    ''' stored syntax of the selected history entries.
    ''' </summary>
    Public Function CopyText() As Integer
        Dim tempStartPointeR As Integer
        Dim tempCopyTexT As String
        Dim mainTextBoX As System.Windows.Forms.TextBox

        If Form1.MultiInputText.Focused Then
            If Form1.MultiInputText.SelectionLength = 0 Then
                ' The caret position is saved before SelectAll moves it, and restored afterwards,
                ' so copying everything leaves the cursor where the user had it.
                tempStartPointeR = Form1.MultiInputText.SelectionStart
                Form1.MultiInputText.SelectAll()
                Form1.MultiInputText.Copy()
                Form1.MultiInputText.DeselectAll()
                Form1.MultiInputText.SelectionStart = tempStartPointeR
            Else
                Form1.MultiInputText.Copy()
            End If
            ' Only the input-box branch updates the cut/copy/paste states; the other two branches
            ' leave them as they are.
            ProcessCutCopyPasteStates()

        ElseIf Form1.CommandBox.Focused Then
            ' A new TextBox that is never shown exists only so its Copy method can place the
            ' chosen string on the clipboard.
            mainTextBoX = New System.Windows.Forms.TextBox 'a temporary variable
            If Form1.CommandBox.SelectionLength = 0 Then
                mainTextBoX.Text = globalInternalFinalCommandStrinG_
                mainTextBoX.SelectAll()
                mainTextBoX.Copy()
            Else
                tempCopyTexT = globalInternalFinalCommandStrinG_
                Dim y As Integer
                Dim x As Integer
                x = Form1.CommandBox.SelectionStart
                y = Form1.CommandBox.SelectionLength
                ' The command box's selection offsets are applied to
                ' globalInternalFinalCommandStrinG_. That string must be at least as long as start
                ' plus length, or Substring throws. For example, a selection starting at 4 with
                ' length 3 copies characters 4 to 6 of the internal string.
                tempCopyTexT = tempCopyTexT.Substring(x, y)
                ' Only the partial-selection copy is trimmed; copying the whole command string
                ' keeps any leading or trailing spaces.
                mainTextBoX.Text = Trim(tempCopyTexT)
                mainTextBoX.SelectAll()
                mainTextBoX.Copy()
            End If

        ElseIf Form1.ExecutionHistoryListView.Focused Then

            Dim mainCopyTexT As String
            Dim mainListviewItemsCounteR As Integer
            mainCopyTexT = ""
            ' Walks the selection from last to first. Each selected row's Index picks the matching
            ' history branch, so row numbers must line up with branch positions. For selected rows
            ' 2 and 5, the text becomes branch 5's syntax, then CrLf, then branch 2's syntax. The
            ' entry at position 0 is added without a CrLf, so there is no trailing line break.
            For mainListviewItemsCounteR = Form1.ExecutionHistoryListView.SelectedIndices.Count - 1 To 0 Step -1
                tempCopyTexT = globalExecutionHistoryTreE_.Branch(Form1.ExecutionHistoryListView.SelectedItems(mainListviewItemsCounteR).Index).InternalSyntax
                If mainListviewItemsCounteR = 0 Then
                    mainCopyTexT = mainCopyTexT & Trim(tempCopyTexT)
                Else
                    mainCopyTexT = mainCopyTexT & Trim(tempCopyTexT) & vbCrLf
                End If
            Next

            ' The clipboard is written only when something was collected, so an empty result
            ' leaves it as it was.
            If Len(mainCopyTexT) > 0 Then
                My.Computer.Clipboard.SetText(mainCopyTexT)
            End If

        End If
    End Function

    ''' <summary>
    ''' Pastes only into the input box. Like CutText, it then refreshes the last-commands listview.
    ''' </summary>
    Public Function PasteText() As Integer

        If Form1.MultiInputText.Focused Then
            Form1.MultiInputText.Paste()
            ProcessLastCommandsListView(False, False, False, False)
        End If

    End Function

    ''' <summary>
    ''' Builds the Internet Explorer path under the Program Files folder on the system drive and
    ''' starts it with a fixed web address. Shell is called with normal focus and Wait set to False,
    ''' so the function returns at once without waiting for the browser.
    ''' </summary>
    Public Function GotoWebsite() As Integer
        Dim mainSystemDirectoryStringValue As String

        mainSystemDirectoryStringValue = System.Environment.GetEnvironmentVariable("SystemDrive")
        'WindowXP
        Shell(mainSystemDirectoryStringValue & "\Program Files\Internet Explorer\iexplore.exe http://www.vendor-site.example", vbNormalFocus, False, -1)
    End Function

    ''' <summary>
    ''' Switches the command listviews to another command tree. The order matters: navigation
    ''' history is captured while the old tree index is still current, so the step being left is the
    ''' one recorded. Only then is the new index stored and the first listview repopulated.
    ''' </summary>
    Public Function ProcessCommandsMenuSelection(ByVal listviewItemTreeIndeX_ As Integer) As Integer

        ProcessCutCopyPasteStates()
        ' Choosing the same tree again records no history entry, so repeated clicks do not fill
        ' the history with duplicates.
        If globalCurrentMyListviewTreeIndeX_ <> listviewItemTreeIndeX_ Then
            'unless item index is the same don't capture navigation history
            CaptureNavigationHistory(False)
        End If
        globalCurrentMyListviewTreeIndeX_ = listviewItemTreeIndeX_
        ' History capture is switched off while the first listview is rebuilt, so the repopulation
        ' is not recorded as a second navigation step. It is then set back to True regardless of
        ' its earlier value.
        globalCaptureNavigationHistorY_ = False
        ExposeAndPopulateNextListview(1, 0, True)
        globalCaptureNavigationHistorY_ = True
        If globalUpdateNavigationHistoryControlS_ Then
            UpdateNavigationtionHistoryControls()
        End If

    End Function

    ''' <summary>
    ''' Returns a copy, made by ReturnCopyOfMyCommandItemCollection, of the collection shown at the
    ''' given level (1 to 7) of the current tree. Each item index comes from the Tag of the row
    ''' selected in the listview one level up. With reseT_ set, each copied item is also passed back
    ''' through CopyModifiableMyCommandItemProperties against a new default item. For any other
    ''' level the result is a new empty collection.
    ''' </summary>
    Public Function CopyMyCommandItemCollection(ByVal leveL_ As Integer, Optional ByVal reseT_ As Boolean = False) As alnerel.MyCommandItemCollection
        Dim returnMyCommandsTreE_ As alnerel.MyCommandItemCollection
        Dim mainLevel2CommandItemIndeX_ As Integer
        Dim mainLevel3CommandItemIndeX_ As Integer
        Dim mainLevel4CommandItemIndeX_ As Integer
        Dim mainLevel5CommandItemIndeX_ As Integer
        Dim mainLevel6CommandItemIndeX_ As Integer
        Dim mainLevel7CommandItemIndeX_ As Integer
        Dim mainResetCommandItem As alnerel.MyCommandItem
        Dim mainIndeX_ As Integer

        ' Tracing brackets the whole function; the matching end call comes just before the Return,
        ' so both must stay paired if early exits are added.
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("CopyMyCommandItemCollection", True) '\\\start execution tracing
        returnMyCommandsTreE_ = New alnerel.MyCommandItemCollection

        ' A listview with no selection (-1) leaves its level index at the Integer default of 0. A
        ' path built through that level therefore goes through item 0 of the collection there.
        If globalIndexOfCurrentlySelectedItemInListvieW_(1) <> -1 Then
            mainLevel2CommandItemIndeX_ = Form1.CommandsListView1.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(1)).Tag.MyCommandItemIndex
        End If

        If globalIndexOfCurrentlySelectedItemInListvieW_(2) <> -1 Then
            mainLevel3CommandItemIndeX_ = Form1.CommandsListView2.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(2)).Tag.MyCommandItemIndex
        End If

        If globalIndexOfCurrentlySelectedItemInListvieW_(3) <> -1 Then
            mainLevel4CommandItemIndeX_ = Form1.CommandsListView3.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(3)).Tag.MyCommandItemIndex
        End If

        If globalIndexOfCurrentlySelectedItemInListvieW_(4) <> -1 Then
            mainLevel5CommandItemIndeX_ = Form1.CommandsListView4.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(4)).Tag.MyCommandItemIndex
        End If

        If globalIndexOfCurrentlySelectedItemInListvieW_(5) <> -1 Then
            mainLevel6CommandItemIndeX_ = Form1.CommandsListView5.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(5)).Tag.MyCommandItemIndex
        End If

        If globalIndexOfCurrentlySelectedItemInListvieW_(6) <> -1 Then
            mainLevel7CommandItemIndeX_ = Form1.CommandsListView6.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(6)).Tag.MyCommandItemIndex
        End If

        ' Level 1 is the current tree's top collection. Each higher level goes one
        ' SubCommandsCollection deeper, using the index taken from the listview selection one
        ' level up.
        Select Case leveL_
            Case 1
                returnMyCommandsTreE_ = ReturnCopyOfMyCommandItemCollection(myCommandsTreE_(globalCurrentMyListviewTreeIndeX_))
            Case 2
                returnMyCommandsTreE_ = ReturnCopyOfMyCommandItemCollection(myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection)
            Case 3
                returnMyCommandsTreE_ = ReturnCopyOfMyCommandItemCollection(myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection.Item(mainLevel3CommandItemIndeX_).SubCommandsCollection)
            Case 4
                returnMyCommandsTreE_ = ReturnCopyOfMyCommandItemCollection(myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection.Item(mainLevel3CommandItemIndeX_).SubCommandsCollection.Item(mainLevel4CommandItemIndeX_).SubCommandsCollection)
            Case 5
                returnMyCommandsTreE_ = ReturnCopyOfMyCommandItemCollection(myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection.Item(mainLevel3CommandItemIndeX_).SubCommandsCollection.Item(mainLevel4CommandItemIndeX_).SubCommandsCollection.Item(mainLevel5CommandItemIndeX_).SubCommandsCollection)
            Case 6
                returnMyCommandsTreE_ = ReturnCopyOfMyCommandItemCollection(myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection.Item(mainLevel3CommandItemIndeX_).SubCommandsCollection.Item(mainLevel4CommandItemIndeX_).SubCommandsCollection.Item(mainLevel5CommandItemIndeX_).SubCommandsCollection.Item(mainLevel6CommandItemIndeX_).SubCommandsCollection)
            Case 7
                returnMyCommandsTreE_ = ReturnCopyOfMyCommandItemCollection(myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection.Item(mainLevel3CommandItemIndeX_).SubCommandsCollection.Item(mainLevel4CommandItemIndeX_).SubCommandsCollection.Item(mainLevel5CommandItemIndeX_).SubCommandsCollection.Item(mainLevel6CommandItemIndeX_).SubCommandsCollection.Item(mainLevel7CommandItemIndeX_).SubCommandsCollection)
        End Select

        ' Both conditions are evaluated, since And does not short-circuit. The reset loop runs
        ' only when reset is requested and the copy is not empty.
        If reseT_ And returnMyCommandsTreE_.Count > 0 Then
            'reset to value at tree creation
            mainResetCommandItem = New alnerel.MyCommandItem
            For mainIndeX_ = 0 To returnMyCommandsTreE_.Count - 1
                ' Each item is replaced by whatever CopyModifiableMyCommandItemProperties returns
                ' for the fresh default item and the current item, with False as its third
                ' argument.
                returnMyCommandsTreE_.Item(mainIndeX_) = CopyModifiableMyCommandItemProperties(mainResetCommandItem, returnMyCommandsTreE_.Item(mainIndeX_), False)
            Next
        End If


        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("CopyMyCommandItemCollection", False) '\\\end execution tracing
        Return returnMyCommandsTreE_

    End Function

    ''' <summary>
    ''' Returns the collection at the given level (1 to 7) along the current listview selections,
    ''' without copying it. It sets that collection's ParentName to the tree name followed by the
    ''' display names of each selected ancestor, separated by spaces. The result is Nothing when the
    ''' level is outside 1 to 7 or when the selection that level depends on is -1.
    ''' </summary>
    Public Function GetMyCommandsTreeLevel(ByVal leveL_ As Integer) As alnerel.MyCommandItemCollection
        Dim mainParentCommandStrinG As String
        Dim mainReturnMyCommandsTreE As alnerel.MyCommandItemCollection
        Dim mainLevel2CommandItemIndeX_ As Integer
        Dim mainLevel3CommandItemIndeX_ As Integer
        Dim mainLevel4CommandItemIndeX_ As Integer
        Dim mainLevel5CommandItemIndeX_ As Integer
        Dim mainLevel6CommandItemIndeX_ As Integer
        Dim mainLevel7CommandItemIndeX_ As Integer

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("GetMyCommandsTreeLevel", True) '\\\start execution tracing
        mainParentCommandStrinG = ""
        ' Unlike CopyMyCommandItemCollection, a missing selection is kept as -1 here. The Select
        ' Case below uses that -1 to skip the level and return Nothing.
        If globalIndexOfCurrentlySelectedItemInListvieW_(1) <> -1 Then
            mainLevel2CommandItemIndeX_ = Form1.CommandsListView1.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(1)).Tag.MyCommandItemIndex
        Else
            mainLevel2CommandItemIndeX_ = -1
        End If

        If globalIndexOfCurrentlySelectedItemInListvieW_(2) <> -1 Then
            mainLevel3CommandItemIndeX_ = Form1.CommandsListView2.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(2)).Tag.MyCommandItemIndex
        Else
            mainLevel3CommandItemIndeX_ = -1
        End If

        If globalIndexOfCurrentlySelectedItemInListvieW_(3) <> -1 Then
            mainLevel4CommandItemIndeX_ = Form1.CommandsListView3.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(3)).Tag.MyCommandItemIndex
        Else
            mainLevel4CommandItemIndeX_ = -1
        End If

        If globalIndexOfCurrentlySelectedItemInListvieW_(4) <> -1 Then
            mainLevel5CommandItemIndeX_ = Form1.CommandsListView4.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(4)).Tag.MyCommandItemIndex
        Else
            mainLevel5CommandItemIndeX_ = -1
        End If

        If globalIndexOfCurrentlySelectedItemInListvieW_(5) <> -1 Then
            mainLevel6CommandItemIndeX_ = Form1.CommandsListView5.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(5)).Tag.MyCommandItemIndex
        Else
            mainLevel6CommandItemIndeX_ = -1
        End If

        If globalIndexOfCurrentlySelectedItemInListvieW_(6) <> -1 Then
            mainLevel7CommandItemIndeX_ = Form1.CommandsListView6.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(6)).Tag.MyCommandItemIndex
        Else
            mainLevel7CommandItemIndeX_ = -1
        End If


        Select Case leveL_
            Case 1
                ' Level 1 checks only the tree index. Its ParentName is just the tree name from
                ' GetMyCommandTreeName with argument 2.
                If globalCurrentMyListviewTreeIndeX_ <> -1 Then
                    mainReturnMyCommandsTreE = myCommandsTreE_(globalCurrentMyListviewTreeIndeX_)
                    mainReturnMyCommandsTreE.ParentName = GetMyCommandTreeName(globalCurrentMyListviewTreeIndeX_, 2)
                End If

            Case 2
                ' Each case tests only its own deepest index. The shallower indices are used
                ' without a check, so they must already hold valid selections.
                If mainLevel2CommandItemIndeX_ <> -1 Then
                    mainReturnMyCommandsTreE = myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection
                    ' The name is built with a leading space that Trim removes. For level 2 with
                    ' tree "Files" and selected item "Open", the steps give " Files Open", which
                    ' is stored as "Files Open".
                    mainParentCommandStrinG = mainParentCommandStrinG & " " & GetMyCommandTreeName(globalCurrentMyListviewTreeIndeX_, 2)
                    mainParentCommandStrinG = mainParentCommandStrinG & " " & myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).DisplayName
                    mainReturnMyCommandsTreE.ParentName = Trim(mainParentCommandStrinG)
                End If

            Case 3
                If mainLevel3CommandItemIndeX_ <> -1 Then
                    ' Level 3 adds the level-3 item's display name after the tree and level-2
                    ' names, for example "Files Open Recent".
                    mainReturnMyCommandsTreE = myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection.Item(mainLevel3CommandItemIndeX_).SubCommandsCollection
                    mainParentCommandStrinG = mainParentCommandStrinG & " " & GetMyCommandTreeName(globalCurrentMyListviewTreeIndeX_, 2)
                    mainParentCommandStrinG = mainParentCommandStrinG & " " & myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).DisplayName
                    mainParentCommandStrinG = mainParentCommandStrinG & " " & myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection.Item(mainLevel3CommandItemIndeX_).DisplayName
                    mainReturnMyCommandsTreE.ParentName = Trim(mainParentCommandStrinG)
                End If

            Case 4
                If mainLevel4CommandItemIndeX_ <> -1 Then
                    ' From level 4 on, the pattern is the same: one more SubCommandsCollection
                    ' step for the collection and one more DisplayName for the parent name.
                    mainReturnMyCommandsTreE = myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection.Item(mainLevel3CommandItemIndeX_).SubCommandsCollection.Item(mainLevel4CommandItemIndeX_).SubCommandsCollection

                    mainParentCommandStrinG = mainParentCommandStrinG & " " & GetMyCommandTreeName(globalCurrentMyListviewTreeIndeX_, 2)
                    mainParentCommandStrinG = mainParentCommandStrinG & " " & myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).DisplayName
                    mainParentCommandStrinG = mainParentCommandStrinG & " " & myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection.Item(mainLevel3CommandItemIndeX_).DisplayName
                    mainParentCommandStrinG = mainParentCommandStrinG & " " & myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection.Item(mainLevel3CommandItemIndeX_).SubCommandsCollection.Item(mainLevel4CommandItemIndeX_).DisplayName
                    mainReturnMyCommandsTreE.ParentName = Trim(mainParentCommandStrinG)

                End If


            Case 5
                If mainLevel5CommandItemIndeX_ <> -1 Then
                    mainReturnMyCommandsTreE = myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection.Item(mainLevel3CommandItemIndeX_).SubCommandsCollection.Item(mainLevel4CommandItemIndeX_).SubCommandsCollection.Item(mainLevel5CommandItemIndeX_).SubCommandsCollection

                    mainParentCommandStrinG = mainParentCommandStrinG & " " & GetMyCommandTreeName(globalCurrentMyListviewTreeIndeX_, 2)
                    mainParentCommandStrinG = mainParentCommandStrinG & " " & myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).DisplayName
                    mainParentCommandStrinG = mainParentCommandStrinG & " " & myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection.Item(mainLevel3CommandItemIndeX_).DisplayName
                    mainParentCommandStrinG = mainParentCommandStrinG & " " & myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection.Item(mainLevel3CommandItemIndeX_).SubCommandsCollection.Item(mainLevel4CommandItemIndeX_).DisplayName
                    mainParentCommandStrinG = mainParentCommandStrinG & " " & myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection.Item(mainLevel3CommandItemIndeX_).SubCommandsCollection.Item(mainLevel4CommandItemIndeX_).SubCommandsCollection.Item(mainLevel5CommandItemIndeX_).DisplayName


                    mainReturnMyCommandsTreE.ParentName = Trim(mainParentCommandStrinG)
                End If


            Case 6
                If mainLevel6CommandItemIndeX_ <> -1 Then
                    mainReturnMyCommandsTreE = myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection.Item(mainLevel3CommandItemIndeX_).SubCommandsCollection.Item(mainLevel4CommandItemIndeX_).SubCommandsCollection.Item(mainLevel5CommandItemIndeX_).SubCommandsCollection.Item(mainLevel6CommandItemIndeX_).SubCommandsCollection

                    mainParentCommandStrinG = mainParentCommandStrinG & " " & GetMyCommandTreeName(globalCurrentMyListviewTreeIndeX_, 2)
                    mainParentCommandStrinG = mainParentCommandStrinG & " " & myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).DisplayName
                    mainParentCommandStrinG = mainParentCommandStrinG & " " & myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection.Item(mainLevel3CommandItemIndeX_).DisplayName
                    mainParentCommandStrinG = mainParentCommandStrinG & " " & myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection.Item(mainLevel3CommandItemIndeX_).SubCommandsCollection.Item(mainLevel4CommandItemIndeX_).DisplayName
                    mainParentCommandStrinG = mainParentCommandStrinG & " " & myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection.Item(mainLevel3CommandItemIndeX_).SubCommandsCollection.Item(mainLevel4CommandItemIndeX_).SubCommandsCollection.Item(mainLevel5CommandItemIndeX_).DisplayName
                    mainParentCommandStrinG = mainParentCommandStrinG & " " & myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection.Item(mainLevel3CommandItemIndeX_).SubCommandsCollection.Item(mainLevel4CommandItemIndeX_).SubCommandsCollection.Item(mainLevel5CommandItemIndeX_).SubCommandsCollection.Item(mainLevel6CommandItemIndeX_).DisplayName


                    mainReturnMyCommandsTreE.ParentName = Trim(mainParentCommandStrinG)
                End If


            Case 7
                If mainLevel7CommandItemIndeX_ <> -1 Then
                    ' Level 7 is the deepest case. It relies on the selections in all six
                    ' listviews to reach the collection and build the seven-part parent name.
                    mainReturnMyCommandsTreE = myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection.Item(mainLevel3CommandItemIndeX_).SubCommandsCollection.Item(mainLevel4CommandItemIndeX_).SubCommandsCollection.Item(mainLevel5CommandItemIndeX_).SubCommandsCollection.Item(mainLevel6CommandItemIndeX_).SubCommandsCollection.Item(mainLevel7CommandItemIndeX_).SubCommandsCollection

                    mainParentCommandStrinG = mainParentCommandStrinG & " " & GetMyCommandTreeName(globalCurrentMyListviewTreeIndeX_, 2)
                    mainParentCommandStrinG = mainParentCommandStrinG & " " & myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).DisplayName
                    mainParentCommandStrinG = mainParentCommandStrinG & " " & myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection.Item(mainLevel3CommandItemIndeX_).DisplayName
                    mainParentCommandStrinG = mainParentCommandStrinG & " " & myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection.Item(mainLevel3CommandItemIndeX_).SubCommandsCollection.Item(mainLevel4CommandItemIndeX_).DisplayName
                    mainParentCommandStrinG = mainParentCommandStrinG & " " & myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection.Item(mainLevel3CommandItemIndeX_).SubCommandsCollection.Item(mainLevel4CommandItemIndeX_).SubCommandsCollection.Item(mainLevel5CommandItemIndeX_).DisplayName
                    mainParentCommandStrinG = mainParentCommandStrinG & " " & myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection.Item(mainLevel3CommandItemIndeX_).SubCommandsCollection.Item(mainLevel4CommandItemIndeX_).SubCommandsCollection.Item(mainLevel5CommandItemIndeX_).SubCommandsCollection.Item(mainLevel6CommandItemIndeX_).DisplayName
                    mainParentCommandStrinG = mainParentCommandStrinG & " " & myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(mainLevel2CommandItemIndeX_).SubCommandsCollection.Item(mainLevel3CommandItemIndeX_).SubCommandsCollection.Item(mainLevel4CommandItemIndeX_).SubCommandsCollection.Item(mainLevel5CommandItemIndeX_).SubCommandsCollection.Item(mainLevel6CommandItemIndeX_).SubCommandsCollection.Item(mainLevel7CommandItemIndeX_).DisplayName


                    mainReturnMyCommandsTreE.ParentName = Trim(mainParentCommandStrinG)
                End If


        End Select

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("GetMyCommandsTreeLevel", False) '\\\end execution tracing
        ' If no case assigned a collection, this returns Nothing, and the caller must handle that
        ' before using the result.
        Return mainReturnMyCommandsTreE
    End Function

#End Region

End Module
