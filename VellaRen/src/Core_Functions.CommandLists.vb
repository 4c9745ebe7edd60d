Option Compare Text
Option Strict Off
Option Explicit On

Imports alnerel
Partial Module Core_Functions
    Public Function GetMyCommandItemCollectionNavigatedDepth(ByVal brancH_ As MyCommandItemCollection) As Integer
        Const functioN_ As String = "GetMyCommandItemCollectionNavigatedDepth"
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing(functioN_, True)
        ' Both counters are Static, so every call shares them, and a correct total needs each
        ' outer call to finish before the next one starts. calledfromIndeX_ is 1 only in the
        ' outermost call, and only that call assigns the result. The nested calls return 0, and
        ' that value is ignored.
        Static calledfromIndeX_ As Integer = 0
        Static returnedDepth As Integer = 0

        'This condition checks if the route item is receiving a call for the
        'first time
        calledfromIndeX_ += 1


        'If the branch isnt empty and not end of branch
        If brancH_.CurrentlySelectedItemIndex <> -1 And brancH_.IsEndOfBranch = False Then
            'Items that acts as selected items aren't end of branch items thus they exist in branches with just 1 end of brabch item
            'Whether the selected item amd its branch exists in the deep branch is determined by going through the branches with
            'multiple items until we read the branch with the last deepest item
            'We can determine that a branch has the deepest item if that branch has all non branching items from the last level
            returnedDepth += 1
            If brancH_.Item(brancH_.CurrentlySelectedItemIndex).SubCommandsCollection.Count > 0 Then
                GetMyCommandItemCollectionNavigatedDepth(brancH_.Item(brancH_.CurrentlySelectedItemIndex).SubCommandsCollection)
                calledfromIndeX_ -= 1
            End If
        End If
        'This must be done to solve the problem the evrytime this function is called by itself
        'from within itself the returned value is immediately returned from the function thus
        'the initial function never continues with execution
        If calledfromIndeX_ = 1 Then
            calledfromIndeX_ = 0
            ' Worked example: if the selected items at levels one and two both lead on, and the
            ' selection at level three is an end of branch, depth rises to 2. The nested counts
            ' fall back to 1, and the outer call returns 2.
            GetMyCommandItemCollectionNavigatedDepth = returnedDepth
            ' Resetting here is what lets the next outer call start again from zero.
            returnedDepth = 0
        End If
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing(functioN_, False)
    End Function

    Public Function MyCommandItemCollectionNavigationHasReachedLastListview(ByVal brancH_ As MyCommandItemCollection) As Boolean
        Const functioN_ As String = "MyCommandItemCollectionNavigationHasReachedLastListview"
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing(functioN_, True)
        ' This uses the same shared-counter scheme as GetMyCommandItemCollectionNavigatedDepth, so
        ' only the outermost call returns the answer. It is True once any selected item on the
        ' path has an end-of-branch sub collection. If a level has no selection, the result stays
        ' False.
        Static calledfromIndeX_ As Integer = 0
        Static returnedDepth As Boolean = False

        'This condition checks if the route item is receiving a call for the
        'first time
        calledfromIndeX_ += 1


        'If the branch isnt empty and not end of branch
        If brancH_.CurrentlySelectedItemIndex <> -1 Then
            If brancH_.Item(brancH_.CurrentlySelectedItemIndex).SubCommandsCollection.IsEndOfBranch Then
                returnedDepth = True
            ElseIf brancH_.Item(brancH_.CurrentlySelectedItemIndex).SubCommandsCollection.Count > 0 Then
                MyCommandItemCollectionNavigationHasReachedLastListview(brancH_.Item(brancH_.CurrentlySelectedItemIndex).SubCommandsCollection)
                calledfromIndeX_ -= 1
            End If
        End If
        'This must be done to solve the problem the evrytime this function is called by itself
        'from within itself the returned value is immediately returned from the function thus
        'the initial function never continues with execution
        If calledfromIndeX_ = 1 Then
            MyCommandItemCollectionNavigationHasReachedLastListview = returnedDepth
            returnedDepth = False
            calledfromIndeX_ = 0
        End If
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing(functioN_, False)
    End Function

    Public Function CopyModifiableMyCommandItemProperties( _
    ByVal sourcE_ As MyCommandItem, ByVal destinatioN_ As MyCommandItem, _
    Optional ByRef forReseT_ As Boolean = False) As MyCommandItem
        Const functioN_ As String = "CopyModifiableMyCommandItemProperties"
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing(functioN_, True)
        ' The destination is returned, so callers assign the result back.
        CopyModifiableMyCommandItemProperties = destinatioN_
        With CopyModifiableMyCommandItemProperties
            .CheckboxAndTextboxValue = sourcE_.CheckboxAndTextboxValue
            .IsChecked = sourcE_.IsChecked
            .IsCheckedInListview = sourcE_.IsCheckedInListview
            'This condition votes that the combobox selection be transferred only when
            'the combo box is currently the selected control in the source and the
            'destination. Or/ and when one is the combo box with its own text value
            'containing control and the source or destination is its own text value
            'containing control/ textbox. This is done to enable the transfer of combo
            'box selection between this combo box and its combo box with its own text
            'value containing control and vice versa
            If (destinatioN_.InputControlType = InputControlTypeEnum.ComboBox _
            Or destinatioN_.InputControlType = InputControlTypeEnum.TextAndComboBox _
            Or destinatioN_.InputControlType = InputControlTypeEnum.CheckBoxAndCombobox _
            Or destinatioN_.InputControlType = InputControlTypeEnum.TextAndComboBox) _
            And (sourcE_.InputControlType = InputControlTypeEnum.ComboBox _
            Or sourcE_.InputControlType = InputControlTypeEnum.TextAndComboBox _
            Or sourcE_.InputControlType = InputControlTypeEnum.CheckBoxAndCombobox _
            Or sourcE_.InputControlType = InputControlTypeEnum.TextAndComboBox) Then
                .ComboBoxItems.CurrentlySelected = sourcE_.ComboBoxItems.CurrentlySelected
            End If
            ' When the destination is RECORD_AND_COMBO_ with selection 0 and the source is a plain
            ' text type, the source's TextValue becomes the combo text. When both are
            ' combo-with-text types, their combo texts are copied directly.
            If destinatioN_.InputControlType = InputControlTypeEnum.TextAndComboBox _
            And sourcE_.InputControlType <> InputControlTypeEnum.TextAndComboBox _
            And sourcE_.InputControlType <> InputControlTypeEnum.TextAndComboBox _
            And destinatioN_.ComboBoxItems.CurrentlySelected = 0 Then
                .TextAndComboTextValue = sourcE_.TextValue
            ElseIf (destinatioN_.InputControlType = InputControlTypeEnum.TextAndComboBox _
            Or destinatioN_.InputControlType = InputControlTypeEnum.TextAndComboBox) _
            And (sourcE_.InputControlType = InputControlTypeEnum.TextAndComboBox _
            Or sourcE_.InputControlType = InputControlTypeEnum.TextAndComboBox) Then
                .TextAndComboTextValue = sourcE_.TextAndComboTextValue
            End If
            .TextValue = sourcE_.TextValue
            .CheckAndComboTextValue = sourcE_.CheckAndComboTextValue
            ' A reset keeps the destination's quoting settings and copies only the values.
            If forReseT_ = False Then
                .AlwaysQuote = sourcE_.AlwaysQuote
                .AutoQuote = sourcE_.AutoQuote
            End If
        End With
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing(functioN_, False)
    End Function

    Public Function ProcessSharedItems(ByVal iteM_ As MyCommandItem, Optional ByVal reversE_ As Boolean = False) As MyCommandItem
        Const functioN_ As String = "ProcessSharedItems"
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing(functioN_, True)
        ' A group index of 0 or less means the item shares nothing. Sharing can also be switched
        ' off globally with globalprocessSharedItemS_.
        If iteM_.SharedValuesGroupIndex > 0 And globalprocessSharedItemS_ = True Then
            If reversE_ = True Then
                ' Reverse mode pushes the item's values into its group's slot.
                MyCommandItem.SharedItems.Item(iteM_.SharedValuesGroupIndex) = CopyModifiableMyCommandItemProperties(iteM_, MyCommandItem.SharedItems.Item(iteM_.SharedValuesGroupIndex))
            Else
                ' The first item seen for a group creates the slot if needed and seeds it from
                ' itself, and the slot then records its group index. Later members of the group take
                ' their values from the slot instead. Count becomes the highest group index, so
                ' moving from Count 2 to index 5 also leaves slots 3 and 4 unseeded (group index 0)
                ' until an item of their group comes.
                If iteM_.SharedValuesGroupIndex > MyCommandItem.SharedItems.Count Then
                    ReDim Preserve MyCommandItem.SharedItems.Item(iteM_.SharedValuesGroupIndex)
                    MyCommandItem.SharedItems.Count = iteM_.SharedValuesGroupIndex
                End If
                If MyCommandItem.SharedItems.Item(iteM_.SharedValuesGroupIndex).SharedValuesGroupIndex = 0 Then
                    MyCommandItem.SharedItems.Item(iteM_.SharedValuesGroupIndex) = _
                    CopyModifiableMyCommandItemProperties(iteM_, MyCommandItem.SharedItems.Item(iteM_.SharedValuesGroupIndex))
                    MyCommandItem.SharedItems.Item(iteM_.SharedValuesGroupIndex).SharedValuesGroupIndex = iteM_.SharedValuesGroupIndex
                Else
                    iteM_ = CopyModifiableMyCommandItemProperties(MyCommandItem.SharedItems.Item(iteM_.SharedValuesGroupIndex), iteM_)
                End If
            End If
        End If
        ProcessSharedItems = iteM_
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing(functioN_, False)
    End Function

    Public Function ProcessListviewItemFlags() As Integer
        Const functioN_ As String = "ProcessListviewItemFlags"
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing(functioN_, True)
        Dim MCIindeX As Integer
        Dim MCIitem As MyCommandItem
        ' Only listview 7's selection is read here. Its Tag index points into
        ' globalCurrentMyCommandItemsBrancH_.
        If globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.SelectedItems.Count > 0 Then
            MCIindeX = globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.SelectedItems.Item(0).Tag.MyCommandItemIndex
            MCIitem = globalCurrentMyCommandItemsBrancH_.Item(MCIindeX)
            If MCIitem.Flag1 = True Then
                'If the checkbox is unchecked
            End If
            If MCIitem.Flag2 = True Then
                'If the checkbox is unchecked
            End If
            'This condition executes when the flag which tells the show inter=rnet explorer
            'tool should prefix the netsh command with the remote maachine switch
            If MCIitem.Flag3 = True Then
                globalNetshRemoteMachinE_ = MCIitem.TextValue
                ' The remote switch is used only when the multi-input text is non-empty and the
                ' item is checked. Otherwise the switch is plain "Netsh", so unchecking the item
                ' removes the remote target.
                If Len(Form1.MultiInputText.Text) > 0 And MCIitem.IsCheckedInListview = True Then
                    myCommandsTreE_(GUIToolS.showNETSHConfig).Item(netshParentIndeX_).Switch = "Netsh -r " & globalNetshRemoteMachinE_
                Else
                    myCommandsTreE_(GUIToolS.showNETSHConfig).Item(netshParentIndeX_).Switch = "Netsh"
                End If
            End If
            If MCIitem.Flag4 = True Then
                'If the radio button's currently selected item index should be expanded to two, this
                'flag tells that
            End If
        End If
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing(functioN_, False)
    End Function


    Public Function CommandListviewItemHasSameSyntaxPositionWithAllParents(ByVal listvieW_ As Integer) As Boolean
        Const functioN_ As String = "CommandListviewItemHasSameSyntaxPositionWithAllParents"
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing(functioN_, True)
        Dim vW_ As Integer
        CommandListviewItemHasSameSyntaxPositionWithAllParents = True
        'This block checks if the command item selected in the listview at listvieW_ has the same syntax
        'position as the item the selected item in every parent listview to it, if one doesn't, the
        'function returns false
        'By calling this function we are interested in knowing of the command item in the listview is
        'a subcommand of the any command item in the parent listview. The function would likely be called from
        'within a loop whose purpose is to continuously increase the value of the number of selected items in the
        'child listview by checking this condition until the chesk failes giving rise to being able to take
        'an action at that point
        vW_ = listvieW_
        Do
            vW_ = vW_ - 1
            ' Every listview from 1 to listvieW_ must have a selected item, because
            ' SelectedItems.Item(0) is read at each level. listvieW_ is expected to be 2 or more.
            ' Listview 0 is never compared.
            If globalListviewArraY_.Item(vW_).SupplementaryDataForItems.Item(globalListviewArraY_.Item(vW_).Listview_.SelectedItems.Item(0).Index).SyntaxPosition <> globalListviewArraY_.Item(listvieW_).SupplementaryDataForItems.Item(globalListviewArraY_.Item(listvieW_).Listview_.SelectedItems.Item(0).Index).SyntaxPosition Then
                CommandListviewItemHasSameSyntaxPositionWithAllParents = False
                Exit Do
            End If
        Loop Until vW_ = 1
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing(functioN_, False)
    End Function

    Public Function CommandListviewItemHasParent(ByVal listvieW_ As Integer) As Boolean
        ' Listview 1 or below has no parent to check, so the result is False.
        If listvieW_ <= 1 Then Exit Function
        'If the command item selected in the listveiW_ listview has a command parent item, the switch
        'associated with the parent irem is added to this item's own syntax. I guess its a whoel synb=tax
        'instead of a switch
        Dim vW_ As Integer
        vW_ = listvieW_
        Do
            vW_ -= 1
            ' A parent is any earlier listview whose selected item carries a non-empty Switch.
            ' Each of those listviews needs a selection.
            If Len(globalListviewArraY_.Item(vW_).SupplementaryDataForItems.Item(globalListviewArraY_.Item(vW_).Listview_.SelectedItems.Item(0).Index).Switch) > 0 Then
                CommandListviewItemHasParent = True
                Exit Do
            End If
        Loop Until vW_ = 1
    End Function

    Public Function CommandListviewItemHasChild(ByVal listvieW_ As Integer) As Boolean
        Dim vW_ As Integer
        ' Listviews after listvieW_ are scanned up to LastCommandsListview - 1. One counts as a
        ' child only if it has both item data and shown items.
        If listvieW_ < MyListviewIndexes.LastCommandsListview - 1 Then
            'If the command item selected in the listvieW_ listview has a child item command, then more than
            'one item at b/w 1 and listvieW_ + 1 are selected. This is implemented to avoid unsignificant
            'selection spreading hadrly the effect
            vW_ = listvieW_
            Do
                vW_ += 1
                If globalListviewArraY_.Item(vW_).SupplementaryDataForItems.Count > 0 AndAlso _
                globalListviewArraY_.Item(vW_).Listview_.Items.Count > 0 Then
                    CommandListviewItemHasChild = True
                    Exit Function
                End If
            Loop Until vW_ >= MyListviewIndexes.LastCommandsListview - 1
        End If
        ' If the scan finds nothing, a visible last commands listview still counts as a child.
        If globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Visible Then
            CommandListviewItemHasChild = True
        End If
    End Function

    Public Function ListviewHasCheckedItem(ByVal listvieW_ As Integer) As Boolean
        Dim cnT_ As Integer
        If globalListviewArraY_.Item(listvieW_).Listview_.Items.Count > 0 Then
            For cnT_ = 0 To globalListviewArraY_.Item(listvieW_).Listview_.Items.Count - 1
                ' The loop stops at the first checked item. An empty listview returns False.
                If globalListviewArraY_.Item(listvieW_).Listview_.Items.Item(cnT_).Checked Then
                    ListviewHasCheckedItem = True
                    Exit For
                End If
            Next cnT_
        End If
    End Function

    Public Function CommandListviewItemHasChildInLastCommandsListView(ByVal listvieW_ As Integer) As Boolean
        CommandListviewItemHasChildInLastCommandsListView = False
        ' When the next listview is visible, only its index decides the result, and the last
        ' commands listview is not examined.
        If globalListviewArraY_.Item(listvieW_ + 1).Listview_.Visible = True Then
            If listvieW_ + 1 = 7 Then
                CommandListviewItemHasChildInLastCommandsListView = True
            End If
        ElseIf globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Visible = True _
        And globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items.Count > 0 Then
            CommandListviewItemHasChildInLastCommandsListView = True
        End If
    End Function

    Public Function CommandListviewItemHasChildInSubsequentCommandsListview(ByVal listvieW_ As Integer) As Boolean
        'This function checks if the commands listvirw after listvieW_ has any child commands under
        'the item selected in listvieW_
        Dim vW_ As Integer
        ' Only the immediately following listview is checked, and it must be both visible and
        ' non-empty. At LastCommandsListview - 1 or beyond, the result is False.
        If listvieW_ >= MyListviewIndexes.LastCommandsListview - 1 Then Exit Function
        vW_ = (listvieW_)
        vW_ += 1
        If globalListviewArraY_.Item(vW_).Listview_.Items.Count > 0 And _
        globalListviewArraY_.Item(vW_).Listview_.Visible = True Then _
        CommandListviewItemHasChildInSubsequentCommandsListview = True
    End Function

    Public Function CopyListviewItemTree(ByVal iteM_ As MyCommandItemCollection) As MyCommandItemCollection
        CopyListviewItemTree = iteM_
    End Function

    Public Function ProcessCommandsListviews(ByVal currentListvieW_ As Integer) As Integer
        Const functioN_ As String = "ProcessCommandsListviews"
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing(functioN_, True)
        Static cnT_ As Integer
        Dim itemDataFromTagProperty As MyCommandItem
        Dim itemFromMyCommandItemCollection As MyCommandItem
        ' cnT_ counts nested calls into this function. It is decremented at the end even when
        ' nothing is selected, so the count stays balanced.
        cnT_ += 1
        If globalListviewArraY_.Item(currentListvieW_).Listview_.SelectedItems.Count > 0 Then
            'The input controls groupbox is cleared each time a listview item is selected so that the controls
            'inthe groupbox can be populated for the newly selected item
            ClearAndHideInputControls(True, True)
            'This retrieves the first item in the currentlistview
            Dim listviewItem As ListViewItem = globalListviewArraY_.Item(currentListvieW_).Listview_.SelectedItems.Item(0)
            'This processes all of the items in the current listview setting their colors according to the background color of the listvireiwitem to be selected
            'setting them to default if
            Dim listviewItemF As ListViewItem
            Dim MCI_ItemFromTagProperty As MyCommandItem
            'Deselects the item in the listvirw that was selected before the last item this block is processing

            For listviewItemF_ = 0 To globalListviewArraY_.Item(currentListvieW_).Listview_.Items.Count - 1
                listviewItemF = globalListviewArraY_.Item(currentListvieW_).Listview_.Items.Item(listviewItemF_)
                ' Only the item that still carries the selection colour from an earlier pick is
                ' restored. The current selection is left for the end of this function.
                If listviewItemF.BackColor = globalSelectionBackgroundColoR_ And listviewItemF.Index <> globalListviewArraY_.Item(currentListvieW_).Listview_.SelectedItems.Item(0).Index Then
                    MCI_ItemFromTagProperty = globalListviewArraY_.Item(currentListvieW_).SupplementaryDataForItems.Item(listviewItemF.Tag.MyCommandItemIndex)
                    listviewItemF.ForeColor = globaldefaultItemForegroundColoR_
                    If MCI_ItemFromTagProperty.IsGUITool Then
                        listviewItemF.BackColor = globalGUIToolBGColoR_
                    ElseIf listviewItemF.Text = "Help" Then
                        listviewItemF.BackColor = globalHelpItemBackgroundColoR_
                    Else
                        listviewItemF.BackColor = globaldefaultItemBackgroundColoR_
                    End If
                ElseIf listviewItemF.Index = globalListviewArraY_.Item(currentListvieW_).Listview_.SelectedItems.Item(0).Index Then
                    'Fall
                End If
            Next listviewItemF_
            'This block ensures that pro commands are identified in the case g4r the icon itself has not been upgraded
            If globalEvaluationSwitcH_ = True AndAlso GetRemainingExecutions() = 0 Then
                itemDataFromTagProperty = globalListviewArraY_.Item(currentListvieW_).SupplementaryDataForItems.Item(listviewItem.Tag.MyCommandItemIndex)
                If itemDataFromTagProperty.IsProCommand Then
                    globalProCommandSetDeptH_ = currentListvieW_
                    ' This changes the foreground that the restore loop above uses, so the effect
                    ' shows on later calls, not on items already restored in this call.
                    globaldefaultItemForegroundColoR_ = globalProCommandDisabledForegroundColoR_
                ElseIf currentListvieW_ <= globalProCommandSetDeptH_ Then
                    globalProCommandSetDeptH_ = 0
                    globaldefaultItemForegroundColoR_ = Color.Black
                End If
                'This block ensures that every item in the listview after the pro command item is a disabled pro command item
                For listvieviterm_ = 0 To globalListviewArraY_.Item(currentListvieW_).Listview_.Items.Count - 1
                    listviewItemF = globalListviewArraY_.Item(currentListvieW_).Listview_.Items.Item(listvieviterm_)
                    itemDataFromTagProperty = globalListviewArraY_.Item(currentListvieW_).SupplementaryDataForItems.Item(listviewItemF.Tag.MyCommandItemIndex)
                    ' Pro items are greyed wherever they appear, and every item is greyed in a
                    ' listview deeper than the recorded depth.
                    If itemDataFromTagProperty.IsProCommand Or (globalProCommandSetDeptH_ > 0 And currentListvieW_ > globalProCommandSetDeptH_) Then
                        listviewItemF.BackColor = globaldefaultItemBackgroundColoR_
                        listviewItemF.ForeColor = globalProCommandDisabledForegroundColoR_
                    End If
                Next listvieviterm_
            End If

            ' This decision reads globalCurrentMyCommandItemsBrancH_, while the colouring above
            ' reads the listview's SupplementaryDataForItems. Both are indexed by the same Tag
            ' index.
            itemFromMyCommandItemCollection = globalCurrentMyCommandItemsBrancH_.Item(listviewItem.Tag.MyCommandItemIndex)
            'Here, ans there is a condition that checks if the currently selected item the command control has a child or is an end of branch item.
            'The condition that checks if the selected item in the command control is an end of branch command element controls the actiond that befall
            'what happens the input controls when this item is selected, the options avaialble are to clear the input controls or expose it (the item's)
            'input controls
            'Thus, in the case that the selected item is not a last item, for if the selected if is../..where it does have other commands below, when called upon,
            'being by double click or inoput control invoked action, the command control processes the .LastCommandsListview depending on if the item has sub commands
            'or not. if it does it exposes it either with a sublist of the command item's sub commands or with all the further listview next to it cleared, hidden and
            'left in the state of not having been populated
            If itemFromMyCommandItemCollection.SubCommandsCollection.IsEndOfBranch = False And itemFromMyCommandItemCollection.ExecuteOnDBLClick = False And itemFromMyCommandItemCollection.SubCommandsCollection.Count <> 0 Then
                'In these calls, the listviewindex value o functions are two less than
                'the actual index value of the listview passed according to the decuting
                'of the value of a number 3, from the actuial rank of the listview
                'control according to their order in the form to derive the value of
                'functions receiveing that listview index
                'listviewIndexes.Item(listviewIndex) refers to the actual listview control index using also
                'globalCurrentMyCommandItemsBraNCH_ depth in eine st4tement below, tho but the core callfor thise st statementts,
                'from ang pwede i statmente darinE_ is to popupulate th4 new listview control
                'as this statement displays a call with the tempIndex(th exactt lv control index) and the globalCurrentMyCommandItemsBraNCH_ depth
                ExposeAndPopulateNextListview(currentListvieW_ + 1, currentListvieW_, True)
            ElseIf itemFromMyCommandItemCollection.SubCommandsCollection.IsEndOfBranch And itemFromMyCommandItemCollection.ExecuteOnDBLClick = False Then
                ExposeAndPopulateNextListview(MyListviewIndexes.LastCommandsListview, currentListvieW_, True)
            ElseIf itemFromMyCommandItemCollection.SubCommandsCollection.IsEndOfBranch And itemFromMyCommandItemCollection.ExecuteOnDBLClick = True Then
                ExposeAndPopulateNextListview(MyListviewIndexes.LastCommandsListview, currentListvieW_, True)
                globalBuildCommandStrinG_ = True
            ElseIf itemFromMyCommandItemCollection.SubCommandsCollection.IsEndOfBranch = False And itemFromMyCommandItemCollection.ExecuteOnDBLClick = True _
            Or itemFromMyCommandItemCollection.SubCommandsCollection.Count = 0 Then
                If itemFromMyCommandItemCollection.ExecuteOnDBLClick = True Then
                    globalBuildCommandStrinG_ = True
                End If

                If itemFromMyCommandItemCollection.SubCommandsCollection.Count > 0 And currentListvieW_ <> 6 Then
                    ExposeAndPopulateNextListview(currentListvieW_ + 1, currentListvieW_, True)
                Else
                    'This statement is run when the item selected is not the listview item that has been executed last and that item has no child commands. In this case
                    'the listview and groupbox
                    For listviewIndexes = currentListvieW_ + 1 To globalListviewArraY_.Count
                        globalListviewArraY_.GroupBox(listviewIndexes).Visible = False
                        globalListviewArraY_.Item(listviewIndexes).Listview_.Clear()
                        globalIndexOfCurrentlySelectedItemInListvieW_(listviewIndexes) = -1
                        globalListviewArraY_.Item(listviewIndexes).SupplementaryDataForItems = Nothing
                        globalListviewArraY_.Item(listviewIndexes).ParentCommandName = ""
                    Next listviewIndexes
                End If
            End If
            'This picks the currently backut candidade color to the selected item in listview so that it can be known
            'if a nested function like a newly populated listview is changing the variable values and how, it shows
            'by this color highlit if the changes did relate to the listview with the item currently selected.

            listviewItem.BackColor = globalSelectionBackgroundColoR_
            listviewItem.ForeColor = globalSelectionForegroundColoR_
            ' Only the outermost of nested calls refreshes the last commands listview and passes
            ' focus, so this runs once per user selection.
            If cnT_ = 1 Then
                ProcessLastCommandsListView(False, False, False, False)
                PassFocus()
            End If
            'This function runs when it is decided that the named listview has been focused
            If globalListviewArraY_.Item(currentListvieW_).Listview_.Focused Then
            End If
        End If
        cnT_ -= 1
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing(functioN_, False)
    End Function

    Public Function ClearMyCommandItemCollection() As MyCommandItemCollection
    End Function

    Public Function ReturnCopyOfMyCommandItemCollection(ByVal brancH_ As MyCommandItemCollection) As MyCommandItemCollection
        Const functioN_ As String = "ReturnCopyOfMyCommandItemCollection"
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing(functioN_, True)
        Dim itemIndexes As Integer
        'This block creates a copy of the branch passed to it so that the source branch is not affected by the modifications that the recipient of this function can apply to it
        With ReturnCopyOfMyCommandItemCollection
            ' ReDim takes an upper bound, so this makes Count + 1 slots, and the last one is left
            ' unused. Count is copied explicitly below.
            ReDim .Item(brancH_.Count)
            For itemIndexes = 0 To brancH_.Count - 1
                ' CopyListviewItem returns its argument unchanged. Whether the copy is separate
                ' from the source therefore depends on how MyCommandItem behaves on assignment.
                .Item(itemIndexes) = CopyListviewItem(brancH_.Item(itemIndexes))
            Next itemIndexes
            .CurrentlySelectedItemIndex = brancH_.CurrentlySelectedItemIndex
            .ExtractDataOfSelectedItemOnly = brancH_.ExtractDataOfSelectedItemOnly
            .IsEndOfBranch = brancH_.IsEndOfBranch
            .Count = brancH_.Count
        End With
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing(functioN_, False)
    End Function

    Public Function CopyListviewItem(ByVal iteM_ As MyCommandItem) As MyCommandItem
        CopyListviewItem = iteM_
    End Function

    Public Function ExecuteHelp(Optional ByVal methoD_ As Integer = 0) As Integer
        Dim cX_ As String
        ' The built command string is saved here and restored at the end, so running help does not
        ' replace the command the user has built.
        Dim tempFinalCommandString As String = globalInternalFinalCommandStrinG_
        Dim tempMyCommandsTreeItemIndex As Integer = globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex
        globalCallFromexExecuteHelP_ = True
        ' globalExecutE_ is True only while the help command is built and run.
        globalExecutE_ = True
        cX_ = BuildCommandString(1, 0)
        globalFalseReturnPresS_ = False
        'The globalCallFromexExecuteHelP_ variable has been set to true so that the
        'internet explorer is not loaded for every execution
        ExecuteCMD(cX_, False, True, False, OverwriteModeEnum.Default, "", True, False, True)
        globalExecutE_ = False
        globalCallFromexExecuteHelP_ = False
        If methoD_ = 1 Then
            'Since the .Items... statementt below is going increase the index and currentlyselecteditemindex accordingly,
            'a command will be dispayed that isnt of to execute the h--> te commands infront of which globalInternalFinalCommandStrinG_
            'was assigned a ?
            'to construct the command, the result struct has to be disrupted, that is, the index value currently reading it hasto be
            'made to hop up to 1 unit above the it acts in the normal flow of execution upon entering this function, by doing the
            'statement below, because the .Item... statement below lowers the value of the indexes for the item collection which match
            'those of the items read last followion executeion of a command by 1 , the value of the indexes are increased by 1 to nullify
            'this effect so that executing th GUI tool from this function is if done with teh index values pointing to the item which it
            'acts on and not one level higher or with the effect that it has doing what it is designed to the semmantic index value beging
            'higher than the that of the indexed value by 1 and also displaying the currently selected but not yet executed command as
            'teh last executed
            globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex -= 1
            globalIndexOfCurrentlySelectedItemInListvieW_(MyListviewIndexes.LastCommandsListview) -= 1

        End If
        If methoD_ = 2 Then
            If globalMyCIIndexOfPreviouslySelectedItemInLL_ <> -1 Then
                'This block is run to nullify the effect that the dummy execution cycles which exist only for the purpose of
                'building command strings has in haveing increased the capital indices of the lastcommands index of the
                'current mycommanditems brnahc_ collection of the item collection, while the listview coptaining the helpitem
                'to reverse the effect of this dummy cycle by increasing back the index value of the lastcommands listview
                'by the same amount that the statement below hasreduced it by

            End If
        End If
        If Len(tempFinalCommandString) > 0 Then

        End If
        globalInternalFinalCommandStrinG_ = tempFinalCommandString
        PassFocus()
    End Function

    Public Function ListviewItemIsSet( _
    ByVal iteM_ As MyCommandItem) As Boolean
        ' An item counts as set when any of its text values is non-empty or it is checked. Len
        ' returns 0 for a Nothing string, so unset strings are treated as empty.
        If Len(iteM_.TextValue) > 0 _
        Or Len(iteM_.CheckboxAndTextboxValue) > 0 _
        Or iteM_.IsChecked _
        Or Len(iteM_.TextAndComboTextValue) > 0 _
        Or Len(iteM_.CheckAndComboTextValue) > 0 Then
            ListviewItemIsSet = True
        End If
    End Function

    Public Function ExecuteCMDForHistoryListView() As Integer
        ' The capture flag is cleared before the replay and is not set again here.
        globalCaptureExecutionHistorY_ = False
        ' A replay runs only when exactly one history row is selected. The row index is used
        ' directly as the Branch index, so the listview order must match the history tree.
        If Form1.ExecutionHistoryListView.SelectedIndices.Count = 1 Then
            globalFalseReturnPresS_ = False
            ExecuteCMD(Trim(globalExecutionHistoryTreE_.Branch(Form1.ExecutionHistoryListView.SelectedItems.Item(0).Index).InternalSyntax), False, True, False, OverwriteModeEnum.Default, "", True, False, True)
        End If
    End Function

    Public Function MarkDuplicateResults(ByRef resultS_ As SearchResultCollection) As Integer
        'This marks the duplicate(basedon the name of the command) results returned by the search after all
        'all the different search queries are done
        Dim rScnT_ As Integer
        Dim rScnT2_ As Integer
        Dim duplicateCommandsCounT_ As Integer
        For rScnT_ = 0 To resultS_.Count - 1
            'Only if we are not dealing with the last iteration of search result items
            If rScnT_ + 1 <= resultS_.Count - 1 Then
                For rScnT2_ = rScnT_ + 1 To resultS_.Count - 1
                    'Calculates the number of duplicate items; a row already marked is not counted again
                    If resultS_.Item(rScnT2_).IsDuplicate = False AndAlso General_Functions.DeSpace(resultS_.Item(rScnT_).CommandName) = General_Functions.DeSpace(resultS_.Item(rScnT2_).CommandName) Then
                        resultS_.Item(rScnT2_).IsDuplicate = True
                        duplicateCommandsCounT_ += 1
                    End If
                Next rScnT2_
            End If
        Next rScnT_
        resultS_.CountWithoutDuplicates = resultS_.Count - duplicateCommandsCounT_
    End Function

    Public Function GetCurrentMyCommandsTreeNavigatedIndices(ByVal storE_() As Integer) As Integer
        'This retireves listview indexes of the currently selected  items in all the listviews progressively
        Dim cnT_ As Integer
        ' Slot 0 holds the tree index. Each later slot holds the selected index at that level, or
        ' -1 for an empty level. The caller sizes storE_, and because arrays are reference types,
        ' the writes reach the caller even though it is passed ByVal.
        storE_(0) = globalCurrentMyListviewTreeIndeX_
        For cnT_ = 1 To storE_.Length - 1
            With GetMyCommandsTreeLevel(cnT_)
                If .Count <> 0 Then
                    storE_(cnT_) = .CurrentlySelectedItemIndex
                Else
                    storE_(cnT_) = -1
                End If

            End With
        Next cnT_
    End Function

End Module
