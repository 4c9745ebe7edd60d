' Runs the main form's lifecycle and the events of its input controls. Load sets up the shared
' global state: the listview and group box arrays, the history trees, the twelve command trees,
' the selection indexes and the evaluation flag. Shown builds the category menus from those trees
' and runs the first layout, and closing saves autocomplete, config and settings and kills any
' child process still running. Every category menu item carries its tree index in Tag, with -1
' meaning all categories, and the click handlers copy that Tag onto their drop-down button.
' ComboBox1's handlers share globalComboBox1ChangedByUseR_ and globalMouseWheelTriggereD_ to
' decide whether a selection change is written into the current command item or undone.
Option Explicit On
Imports System.Threading
Imports System.Management
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Autocomplete capture and config saving run before My.Settings.Save, so any settings they
        ' change are written in that same save.
        CaptureAutocomplete()
        SaveConfig()
        My.Settings.Save()

        'Shutdown currently running commands, if necessary
        If cmdProcessCreateD_ = True Then
            ' procesS_ is only touched when cmdProcessCreateD_ says one was started, and HasExited
            ' is checked first because Process.Kill throws InvalidOperationException on a process
            ' that has already exited.
            If procesS_.HasExited = False Then
                procesS_.Kill()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Records the window height for whichever tab is showing, using tab indexes 0 to 4; any other
    ''' index records nothing.
    ''' </summary>
    Private Sub Form1_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged

        Select Case MainTabControl.SelectedIndex
            Case 0
                MyWindowSizesFor.BuilderTab = Me.Height
            Case 1
                MyWindowSizesFor.ExecutionHistoryTab = Me.Height
            Case 2
                MyWindowSizesFor.FavoritesTab = Me.Height
            Case 3
                MyWindowSizesFor.SearchTab = Me.Height
            Case 4
                MyWindowSizesFor.HelpTab = Me.Height
        End Select

        ' Created stays False while the form is still being built, so the status refresh and
        ' listview resize only run once the window exists.
        If Me.Created Then
            SetSpecialKeysStatus()
            ResizeLastListview()
        End If


    End Sub

    ''' <summary>
    ''' The first activation happens at startup and is skipped; any later activation while visible
    ''' in evaluation mode starts Timer1.
    ''' </summary>
    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        'Trace
        If globalExecutionTracingEnableD_ Then
            ProcessExecutionTracing("Form1_Activated", True)
        End If

        ' Static keeps this flag across calls for the life of the form, so it is True only on the
        ' very first activation.
        Static isInitialLoad As Boolean = True

        If isInitialLoad Then
            isInitialLoad = False
        Else
            If globalEvaluationSwitcH_ AndAlso Visible Then
                'Start hard timer if application moves out of focus
                Timer1.Start()
            End If
        End If

        SetSpecialKeysStatus()

        'Trace
        If globalExecutionTracingEnableD_ Then
            ProcessExecutionTracing("Form1_Activated", False)
        End If

    End Sub

    Private Sub Form1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        ' Focus landing on the form itself is handed on by PassFocus.
        PassFocus()

    End Sub


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' On first run the empty setting is seeded from the in-memory store, and the store is then
        ' read back from settings so the text box gets the saved list.
        If My.Settings.Item("AutoComplete") Is Nothing Then My.Settings.Item("AutoComplete") = globalAutocompleteStorE_
        globalAutocompleteStorE_ = My.Settings.Item("AutoComplete")
        MultiInputText.AutoCompleteCustomSource = globalAutocompleteStorE_

        If globalExecutionTracingEnableD_ Then
            ExecutionTracingTextBox2.Visible = True
        End If

        ' initCX is created here but its Init call waits until after the dictionary fill, and
        ' every command tree is fetched only after Init.
        Dim initCX As New alnerel.Class1

        ' Item gets slots 0 to 8 and GroupBox gets slots 0 to 7; slot 0 of each is never filled
        ' because the listviews are numbered from 1.
        ReDim globalListviewArraY_.Item(8)
        ReDim globalListviewArraY_.GroupBox(7)

        ' Count covers the seven command listviews that have group boxes; the execution history
        ' listview sits in slot 8 and has no group box.
        globalListviewArraY_.Count = 7

        globalListviewArraY_.Item(1).Listview_ = CommandsListView1
        globalListviewArraY_.Item(2).Listview_ = CommandsListView2
        globalListviewArraY_.Item(3).Listview_ = CommandsListView3
        globalListviewArraY_.Item(4).Listview_ = CommandsListView4
        globalListviewArraY_.Item(5).Listview_ = CommandsListView5
        globalListviewArraY_.Item(6).Listview_ = CommandsListView6
        globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_ = LastCommandsListView
        globalListviewArraY_.Item(8).Listview_ = ExecutionHistoryListView

        globalListviewArraY_.GroupBox(1) = CommandsListView1GroupBox
        globalListviewArraY_.GroupBox(2) = CommandsListView2GroupBox
        globalListviewArraY_.GroupBox(3) = CommandsListView3GroupBox
        globalListviewArraY_.GroupBox(4) = CommandsListView4GroupBox
        globalListviewArraY_.GroupBox(5) = CommandsListView5GroupBox
        globalListviewArraY_.GroupBox(6) = CommandsListView6GroupBox
        globalListviewArraY_.GroupBox(7) = LastCommandsListViewGroupBox

        PictureBox.BackColor = globalBackForwardNavigationDropdownBackColoR_

        ' -1 means no command item is selected; ComboBox1_SelectedIndexChanged later uses this
        ' value as an index into Item.
        globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex = -1

        'Load MyCommandItems Types As Constants
        globalBrowseDialogTypE_.None = 0
        ' These codes are set at runtime, so they only hold their values once Load has reached
        ' this point.
        globalBrowseDialogTypE_.FileOpen = 1
        globalBrowseDialogTypE_.FileSave = 2
        globalBrowseDialogTypE_.Folder = 3
        globalBrowseDialogTypE_.NicID = 4
        globalBrowseDialogTypE_.NicName = 5
        globalBrowseDialogTypE_.FileOpen_Folder = 6
        globalBrowseDialogTypE_.FileSave_Folder = 7
        globalBrowseDialogTypE_.Users = 20

        'Load MyCommandItemsCash
        alnerel.MyCommandItem.SharedItems.Count = 73
        ' ReDim takes an upper bound, so a Count of 73 gives 74 slots, numbered 0 to 73.
        ReDim alnerel.MyCommandItem.SharedItems.Item(alnerel.MyCommandItem.SharedItems.Count)

        'Load Execution History Branches
        ReDim globalExecutionHistoryTreE_.Branch(My.Settings.ExecutionHistoryDepth - 1)
        ' Execution history gets exactly ExecutionHistoryDepth branches (a depth of 10 gives
        ' branches 0 to 9), each with levels 0 to 7.
        Dim xF As Integer
        For xF = 0 To My.Settings.ExecutionHistoryDepth - 1
            ReDim globalExecutionHistoryTreE_.Branch(xF).Level(7)
        Next

        'Load Navigation History Branches
        ReDim globalNavigationHistoryTreE_.Branch(My.Settings.NavigationHistoryDepth)
        ' Navigation history uses the depth as the upper bound, so a depth of 10 gives 11
        ' branches, 0 to 10, each with levels 0 to 7.
        For xF = 0 To My.Settings.NavigationHistoryDepth
            ReDim globalNavigationHistoryTreE_.Branch(xF).Level(7)
        Next

        globalOSNamE_ = My.Computer.Info.OSFullName

        ' The request code comes from WMI. Full mode needs a stored ProductKey that matches it.
        GenerateCXUID()
        ' GenerateCXUID must run first because this line reads My.Settings.CXUID through CInt,
        ' which throws if the value is not numeric. Evaluation mode is on whenever the stored
        ' ProductKey text differs from the ToString of the hash computed from that number.
        globalEvaluationSwitcH_ = CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\VellaRen", "ProductKey", "")) <> General_Functions.GenerateEvaluationUnlockHash(CInt(My.Settings.CXUID)).ToString

        ' The dictionary table is filled before the command trees are loaded.
        Me.DictionaryTableAdapter.Fill(Me.SearchDictDataSet.Dictionary)

        initCX.Init()

        ' Twelve trees, indexes 0 to 11. Shown loops over myCommandsTreE_.Length to build the
        ' category menus, so a tree's position here becomes the Tag of its menu items.
        ReDim myCommandsTreE_(11)
        myCommandsTreE_(0) = initCX.GetADMgmtCommandTree()
        myCommandsTreE_(1) = initCX.GetAvailabilityAndScalabilityMgmtCommandTree()
        myCommandsTreE_(2) = initCX.GetDiskMgmtCommandTree()
        myCommandsTreE_(3) = initCX.GetFileAndFolderMgmtCommandTree()
        myCommandsTreE_(4) = initCX.GetHardwareMgmtCommandTree()
        myCommandsTreE_(5) = initCX.GetInternetMgmtCommandTree()
        myCommandsTreE_(6) = initCX.GetNetworkMgmtCommandTree()
        myCommandsTreE_(7) = initCX.GetPerformanceMonitoringMgmtCommandTree()
        myCommandsTreE_(8) = initCX.GetPrinterAndFaxMgmtCommandTree()
        myCommandsTreE_(9) = initCX.GetProcessAndServicesMgmtCommandTree()
        myCommandsTreE_(10) = initCX.GetSecurityMgmtCommandTree()
        myCommandsTreE_(11) = initCX.GetSystemMgmtCommandTree()

        ' -1 marks no selection, both current and previous, for each command listview so selection
        ' tracking starts empty.
        globalIndexOfCurrentlySelectedItemInListvieW_(1) = -1
        globalIndexOfCurrentlySelectedItemInListvieW_(2) = -1
        globalIndexOfCurrentlySelectedItemInListvieW_(3) = -1
        globalIndexOfCurrentlySelectedItemInListvieW_(4) = -1
        globalIndexOfCurrentlySelectedItemInListvieW_(5) = -1
        globalIndexOfCurrentlySelectedItemInListvieW_(6) = -1
        globalIndexOfCurrentlySelectedItemInListvieW_(MyListviewIndexes.LastCommandsListview) = -1

        globalIndexOfPreviouslySelectedItemInListvieW_(1) = -1
        globalIndexOfPreviouslySelectedItemInListvieW_(2) = -1
        globalIndexOfPreviouslySelectedItemInListvieW_(3) = -1
        globalIndexOfPreviouslySelectedItemInListvieW_(4) = -1
        globalIndexOfPreviouslySelectedItemInListvieW_(5) = -1
        globalIndexOfPreviouslySelectedItemInListvieW_(6) = -1
        globalIndexOfPreviouslySelectedItemInListvieW_(MyListviewIndexes.LastCommandsListview) = -1

        ' Favourites is created when missing so later code can read and add to it without a null
        ' check.
        If My.Settings.Favourites Is Nothing Then
            My.Settings.Favourites = New StringCollection
        End If

    End Sub

    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        If globalExecutionTracingEnableD_ Then
            ExecutionTracingTextBox2.Visible = True
        End If

        TotalExecutionsStatus.Text = My.Settings.TotalExecutions.ToString
        CurrentUserStatusBox.Text = My.User.Name

        ' Errors from LoadConfig are swallowed, so the form still opens with whatever state Load
        ' left behind.
        Try
            LoadConfig()
        Catch ex As Exception
        End Try

        ' Insert search tool strip menu category-specific options
        SearchCategoryToolStripDropDownButton.DropDownItems.Add("All Categories")
        ' "All Categories" is always item 0 with Tag -1; the buttons below also start at -1 so
        ' they agree with that entry until a user picks a category.
        SearchCategoryToolStripDropDownButton.DropDownItems(0).Tag = -1
        ' Insert favourites tool strip menu category-specific options
        FavouritesCategoryToolStripDropDownButton.DropDownItems.Add("All Categories")
        FavouritesCategoryToolStripDropDownButton.DropDownItems(0).Tag = -1

        AddHandler SearchCategoryToolStripDropDownButton.DropDownItems(0).Click, AddressOf SearchCategoryClickHandler
        AddHandler FavouritesCategoryToolStripDropDownButton.DropDownItems(0).Click, AddressOf FavouritesCategoryClickHandler
        SearchCategoryToolStripDropDownButton.Tag = -1
        FavouritesCategoryToolStripDropDownButton.Tag = -1
        CommnadCategoryToolStripDropDownButton.Tag = -1

        Dim x As Integer
        For x = 0 To myCommandsTreE_.Length - 1
            ' Trees whose level-0 name is empty get no menu entries. The search menu shows name
            ' variant 1 while the others show variant 0. The AddFavouriteDialog combo items carry
            ' no Tag, so their positions match tree indexes only when no tree is skipped.
            If Len(GetMyCommandTreeName(x, 0)) > 0 Then
                Dim trI As ToolStripItem = SearchCategoryToolStripDropDownButton.DropDownItems.Add(GetMyCommandTreeName(x, 1))
                trI.Tag = x
                Dim fvI As ToolStripItem = FavouritesCategoryToolStripDropDownButton.DropDownItems.Add(GetMyCommandTreeName(x, 0))
                fvI.Tag = x
                Dim cmI As ToolStripItem = CommnadCategoryToolStripDropDownButton.DropDownItems.Add(GetMyCommandTreeName(x, 0))
                cmI.Tag = x
                AddFavouriteDialog.AddFavouriteCategoryComboBox.Items.Add(GetMyCommandTreeName(x, 0))
                AddHandler trI.Click, AddressOf SearchCategoryClickHandler
                AddHandler fvI.Click, AddressOf FavouritesCategoryClickHandler
                AddHandler cmI.Click, AddressOf CommandCategoryClickHandler
            End If
        Next


        ' Layout, control topology and the prompt are set up before the input box width is
        ' recorded, so the stored width reflects the finished layout.
        ProcessMainTabControlLayout()
        InitializeControlTopology()
        RunPrompt()
        globalInitialInputTextBoxWidtH_ = MultiInputText.Width

        Me.Activate()

        'Initialize trial mode
        If globalEvaluationSwitcH_ Then
            ExecutionsLabel.Text = "Remaining Executions:"
            ExecutionsLabel.ForeColor = Color.Red
            TotalExecutionsStatus.ForeColor = Color.Red
            UnlockCXMenuItem.Visible = True
            EvaluatonDialog.UnlockCXButton.Visible = True
            TotalExecutionsStatus.Text = GetRemainingExecutions()

            ' With no executions left, the limits are applied at once; otherwise the one-time
            ' notice is shown, and its flag is saved with the other settings when the form closes.
            If GetRemainingExecutions() = 0 Then
                'Trigger execution disablement if the upper limit for the evaluation version is reached
                ProcessEvaluationLimitations()
            Else
                'Verify that we need to display the freeware version message to a user
                If My.Settings.FreewareMessageDisplayed = False Then
                    EvaluatonDialog.EvaluationDialogLabel1.Text = "Thank you for using VellaRen. VellaRen freeware version gives you full functionality for " & globalEvaluationExecutionLimiT_ & " executions after which some commands will not be executable but you will still continue to have access to most commands. The number of executions remaining is displayed at the bottom of the window."
                    ProcessEvaluationDialogs(False)
                    My.Settings.FreewareMessageDisplayed = True
                End If
            End If
        End If

        If My.Settings.QuickTutorEnabled Then
            ' The quick tutor always starts at step 1 when enabled.
            DisplayQuickTutor(1)
        End If

    End Sub

    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

    End Sub

    Private Sub Form1_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin

    End Sub

    Private Sub Form1_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd

    End Sub


    Private Sub CommandCategoryClickHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' sender is late-bound here; it is one of the ToolStripItems added in Shown, whose Tag
        ' holds a tree index.
        CommnadCategoryToolStripDropDownButton.Text = sender.Text.ToString()
        CommnadCategoryToolStripDropDownButton.Tag = sender.Tag

        ' Choosing the category that is already shown skips ProcessCommandsMenuSelection, and the
        ' toolstrip name is still refreshed.
        If globalCurrentMyListviewTreeIndeX_ <> CInt(CommnadCategoryToolStripDropDownButton.Tag) Then
            ProcessCommandsMenuSelection(CInt(CommnadCategoryToolStripDropDownButton.Tag))
        End If

        SetCommandCategoryToolstripName()
    End Sub

    Private Sub SearchCategoryClickHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' Only records the chosen category in the button's Text and Tag; no search is run here.
        SearchCategoryToolStripDropDownButton.Text = sender.Text.ToString()
        SearchCategoryToolStripDropDownButton.Tag = sender.Tag
    End Sub

    Private Sub FavouritesCategoryClickHandler(ByVal sender As Object, ByVal e As EventArgs)
        FavouritesCategoryToolStripDropDownButton.Text = sender.Text.ToString()
        FavouritesCategoryToolStripDropDownButton.Tag = sender.Tag
        ' Unlike search, changing the favourites category redisplays the list at once.
        ProcessAndDisplayFavourites()
    End Sub

    Private Sub InputCheckBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles InputCheckBox.KeyUp
        ' Enter clears globalFalseReturnPresS_ and executes the trimmed built command string; any
        ' other key moves the selection in LastCommandsListView.
        If e.KeyCode = Keys.Enter Then
            globalFalseReturnPresS_ = False
            ExecuteCMD(Trim(globalInternalFinalCommandStrinG_), False, True, False, OverwriteModeEnum.Default, "", True, False, True)
        Else
            SelectAboveOrBelowCurrentlySelectedListview7Item(LastCommandsListView, e)
            If LastCommandsListView.SelectedItems.Count > 0 Then
            End If
        End If

    End Sub

    Private Sub InputCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles InputCheckBox.CheckedChanged

        'Trace
        If globalExecutionTracingEnableD_ Then
            ProcessExecutionTracing("InputCheckBox_CheckedChanged", True)
        End If

        ' Checked changes made by code are ignored. Callers set
        ' globalInputCheckBoxCheckedChangedOverridE_ or the other flags around their own
        ' assignments, as ComboBox1_SelectedIndexChanged does, so only user clicks reach
        ' ProcessInputCheckBox.
        If globalCallFromLastCommandsListViewItemChecked_ = False And globalInputCheckBoxCheckedChangedOverridE_ = False Then
            If LastCommandsListView.SelectedItems.Count > 0 Then
            End If

            If globalCallFromClearAndHideInputControlS_ = False And globalCallFromClearSelecteD_ = False Then
                ProcessInputCheckBox(False)
            End If

        End If

        'Trace
        If globalExecutionTracingEnableD_ Then
            ProcessExecutionTracing("InputCheckBox_CheckedChanged", False)
        End If

    End Sub

    Private Sub ComboBox1_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox1.MouseWheel

        If e.Delta >= 120 And ComboBox1.SelectedIndex < ComboBox1.Items.Count - 1 Then
        ElseIf e.Delta <= -120 And ComboBox1.SelectedIndex > 0 Then
        End If

        ' A wheel turn counts as a user edit, and the wheel flag keeps ComboBox1_KeyDown from
        ' changing that until SelectedIndexChanged clears it.
        globalMouseWheelTriggereD_ = True

        globalComboBox1ChangedByUseR_ = True

    End Sub

    ''' <summary>
    ''' If the change counts as a user edit, the choice is written into the current command item.
    ''' Otherwise the item's stored selection is put back. The flag is then reset to True either
    ''' way.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        'Trace
        If globalExecutionTracingEnableD_ Then
            ProcessExecutionTracing("ComboBox1_SelectedIndexChanged", True)
        End If

        If globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex <> -1 Then
        End If

        If globalComboBox1ChangedByUseR_ = True Then
            globalProcessItemsColorS_ = True
            globalProcessSelectedItemExclusivitY_ = True
            globalBuildCommandStrinG_ = True

            ' Index 0 is the free-text entry, so ComboBoxItems is read one lower than
            ' SelectedIndex. For example, picking entry 3 takes the Switch of
            ' ComboBoxItems.Item(2).
            globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).ComboBoxItems.CurrentlySelected = ComboBox1.SelectedIndex

            If ComboBox1.SelectedIndex = 0 Then
                ' Enable input controls
                MultiInputTextGroupBox.Enabled = True
                ' For a text-and-combo item, typed text is kept as its value; with an empty box
                ' the value is cleared and the item is unchecked.
                If globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).InputControlType = InputControlTypeEnum.TextAndComboBox And Len(MultiInputText.Text) > 0 Then
                    globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).TextAndComboTextValue = MultiInputText.Text
                    globalProcessSingleItemDependencieS_ = True
                ElseIf globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).InputControlType = InputControlTypeEnum.TextAndComboBox And Len(MultiInputText.Text) = 0 Then
                    globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).TextAndComboTextValue = ""
                    globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).IsCheckedInListview = False
                    globalLastCommandsListViewItemCheckedOverridE_ = True
                    ' The override flag is raised only around this programmatic Checked change and
                    ' lowered straight after, so handlers that read it can tell code from user
                    ' edits.
                    LastCommandsListView.Items(globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).ListviewIndex).Checked = False
                    globalLastCommandsListViewItemCheckedOverridE_ = False

                    globalProcessSingleItemDependencieS_ = True

                ElseIf globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).InputControlType = InputControlTypeEnum.CheckBoxAndCombobox Then
                    globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).CheckAndComboTextValue = ""
                Else
                    globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).TextValue = ""

                    globalLastCommandsListViewItemCheckedOverridE_ = True
                    LastCommandsListView.Items(globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).ListviewIndex).Checked = False
                    globalLastCommandsListViewItemCheckedOverridE_ = False

                    globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).IsCheckedInListview = False
                    globalProcessSingleItemDependencieS_ = True
                End If
            Else
                MultiInputTextGroupBox.Enabled = False

                ' Get text value from combobox item once a user selects a combobox option
                If globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).InputControlType = InputControlTypeEnum.TextAndComboBox Then
                    globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).TextAndComboTextValue = globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).ComboBoxItems.Item(ComboBox1.SelectedIndex - 1).Switch
                ElseIf globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).InputControlType = InputControlTypeEnum.CheckBoxAndCombobox Then
                    globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).CheckAndComboTextValue = globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).ComboBoxItems.Item(ComboBox1.SelectedIndex - 1).Switch

                    ' Choosing an option marks a checkbox-and-combo item as checked. InputCheckBox
                    ' is ticked under the override flag so its CheckedChanged handler does not run
                    ' ProcessInputCheckBox.
                    globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).IsChecked = True

                    If InputCheckBox.Checked = False Then
                        globalInputCheckBoxCheckedChangedOverridE_ = True
                        InputCheckBox.Checked = True
                        globalInputCheckBoxCheckedChangedOverridE_ = False
                    End If
                Else
                    globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).TextValue = globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).ComboBoxItems.Item(ComboBox1.SelectedIndex - 1).Switch
                End If

                'Check listview item
                globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).IsCheckedInListview = True
                globalLastCommandsListViewItemCheckedOverridE_ = True
                LastCommandsListView.Items(globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).ListviewIndex).Checked = True
                globalLastCommandsListViewItemCheckedOverridE_ = False

                globalProcessSingleItemDependencieS_ = True
            End If

            ' A SharedValuesGroupIndex above 0 means the item shares values with others, so the
            ' new value is passed on before the listview is rebuilt.
            If globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).SharedValuesGroupIndex > 0 Then
                ProcessSharedItems(globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex), True)
            End If
            ProcessLastCommandsListView(False, False, False, False)

        Else
            ' Restoring the stored index raises this event again, but the flag is still False
            ' then, so the inner call sets the same index and stops.
            ComboBox1.SelectedIndex = globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).ComboBoxItems.CurrentlySelected
        End If

        ' Resetting to True makes mouse picks count as user edits by default; only KeyDown clears
        ' it, for the next change.
        globalComboBox1ChangedByUseR_ = True
        globalMouseWheelTriggereD_ = False

        'Trace
        If globalExecutionTracingEnableD_ Then
            ProcessExecutionTracing("ComboBox1_SelectedIndexChanged", False)
        End If

    End Sub

    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown

        ' Up or Down on a closed combo is treated as not a user edit, so SelectedIndexChanged puts
        ' the stored choice back. An open drop-down, Left or Right counts as a user edit. Nothing
        ' is decided while a wheel change is pending.
        If globalMouseWheelTriggereD_ = False Then
            If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
                If ComboBox1.DroppedDown = False Then
                    globalComboBox1ChangedByUseR_ = False
                Else
                    globalComboBox1ChangedByUseR_ = True
                End If

            ElseIf e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Then
                globalComboBox1ChangedByUseR_ = True

            End If

        End If

    End Sub

    Private Sub ComboBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyUp
        ' Enter runs the same execution call as InputCheckBox_KeyUp; other keys move the selection
        ' in LastCommandsListView.
        If e.KeyCode = Keys.Enter Then
            globalFalseReturnPresS_ = False
            ExecuteCMD(Trim(globalInternalFinalCommandStrinG_), False, True, False, OverwriteModeEnum.Default, "", True, False, True)

        Else
            SelectAboveOrBelowCurrentlySelectedListview7Item(LastCommandsListView, e)
            If globalIndexOfCurrentlySelectedItemInListvieW_(MyListviewIndexes.LastCommandsListview) <> -1 Then
            End If
        End If

    End Sub

End Class
