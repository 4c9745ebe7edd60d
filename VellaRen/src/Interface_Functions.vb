' Drives the command builder window: starts the prompt process, sizes the form per tab, fills the
' command list views (levels 1 to 6, last list view at 7) from the command tree, shows the input
' controls for the selected item and builds a coloured and a plain command line. State lives in
' module globals, chiefly globalCurrentMyCommandItemsBrancH_, globalListviewArraY_ and per-level
' selected-row indexes. ExposeAndPopulateNextListview loads a branch and calls PopulateListview;
' ProcessInputControlsVisibilityAndLoadData then loads the chosen row. Flags named ...ByUseR_ or
' globalCallFrom... wrap changes the code makes to controls, so handlers can tell them from user
' edits. Option Compare Text makes string = tests ignore case.
Option Compare Text
#Region "Imports"
Imports Microsoft.Win32
Imports System
Imports System.Security
Imports System.Security.Principal
Imports System.Security.AccessControl
Imports System.Runtime.InteropServices
Imports System.Net.NetworkInformation
Imports System.Reflection
Imports System.Drawing
Imports System.Globalization.CultureInfo
Imports System.Deployment
Imports System.Deployment.Application
Imports System.ComponentModel
Imports System.Management
Imports System.Windows.Forms
Imports alnerel
#End Region
''' <summary>
''' Module members are shared and reachable by name from the whole project, which is how the form's
''' handlers and these functions call each other without qualification.
''' </summary>
Module Interface_Functions

    ''' <summary>
    ''' Starts the command prompt process held in procesS_ after InitializeProcessParameters
    ''' prepares it, then waits for the process to report an Id. cmdProcessCreateD_ tells other code
    ''' whether the start succeeded; when globalCallFromLoginForM_ is set, a failed start leaves
    ''' that flag as it was. If no Id can be read, the user is told through a message box.
    ''' </summary>
    Public Function RunPrompt() As Short

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("RunPrompt", True)
        End If

        ' Static, so it keeps its value across calls: only the first call gives StartInfo a new
        ' empty SecureString password, because the flag is set to False before returning whether
        ' or not the start worked.
        Static generateProcessPassworD_ As Boolean = True

        Dim pin As New SecureString
        Dim passwordBuffer As String = ""

        If generateProcessPassworD_ = True Then
            procesS_.StartInfo.Password = New SecureString
        End If

        If globalCallFromLoginForM_ = True Then

        End If

        Dim fatalErrorBuffer As Exception
        ' Process.Start can throw, for example when the program to run cannot be found; the Catch
        ' swallows the exception so the poll below still runs and reports the failure through the
        ' Id check.
        Try

            InitializeProcessParameters()

            procesS_.Start()

            ' Reached only when Start returned without throwing.
            cmdProcessCreateD_ = True

            If globalCallFromLoginForM_ = True Then

            Else

            End If

        Catch fatalErrorBuffer
            If globalCallFromLoginForM_ = True Then

            Else
                ' Only a failure outside the login-form path clears the created flag.
                cmdProcessCreateD_ = False
            End If
        End Try

        ' Nothing for an Integer is 0, the value the check after the loop treats as failure.
        Dim processIdentifieR_ As Integer = Nothing
        Dim pollCounT_ As Short = 1

        ' Polls for the Id, pumping window messages with DoEvents on each pass so the form keeps
        ' painting. The counter starts at 1 and the loop quits once it passes 20000, that is after
        ' the 20000th pass, well inside the Short range of 32767. It also ends at once when
        ' reading Id throws, which Process does when no process has been started, leaving the Id
        ' at 0.
        Do

            My.Application.DoEvents()

            Try
                processIdentifieR_ = procesS_.Id
            Catch
                Exit Do
            End Try
            If processIdentifieR_ > 0 Then
                Exit Do
            End If

            pollCounT_ = pollCounT_ + 1

            If pollCounT_ > 20000 Then
                Exit Do
            End If
        Loop

        ' processIdentifieR_ stays 0 when no Id was read inside the budget.
        If processIdentifieR_ = 0 Then
            ' The message box is modal, so this call blocks until the user closes it.
            MsgBox("VellaRen is unable to run the Command Prompt due to an error. VellaRen will re-attempt creating the prompt window the next time you execute a command, however, if this problem persists, try restarting VellaRen, try restarting your system, or try re-installing VellaRen. If all else fails, please go to support.example for support." _
                   , MsgBoxStyle.OkOnly, "Command Prompt Error")
        End If

        ' Cleared on every path through the function, so later calls reuse whatever password
        ' StartInfo already holds.
        generateProcessPassworD_ = False

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("RunPrompt", False)
        End If

    End Function

    ''' <summary>
    ''' Applies the layout for the selected main tab: tab 0 shows the command box below a
    ''' fixed-height first row, tabs 1 to 3 hide it and let the first row size by percent, and each
    ''' case sets the form height from the matching MyWindowSizesFor member. Any other index changes
    ''' nothing. SuspendLayout and ResumeLayout batch the row style changes into one layout pass.
    ''' </summary>
    Public Function ProcessMainTabControlLayout() As Integer

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("ProcessMainTabControlLayout", True)
        End If

        My.Forms.Form1.InterfaceTableLayoutPanel.SuspendLayout()
        Select Case My.Forms.Form1.MainTabControl.SelectedIndex
            Case Is = 0
                My.Forms.Form1.CommandBox.Visible = True
                My.Forms.Form1.InterfaceTableLayoutPanel.RowStyles.Item(0).SizeType = SizeType.Absolute
                ' Row 0 must hold exactly the tab headers, the first command list group box and
                ' the builder toolstrip, plus 3 pixels, so the auto-sized row 1 below takes the
                ' docked command box. Example: header 22, group box 300 and toolstrip 25 give a
                ' row 350 pixels high.
                My.Forms.Form1.InterfaceTableLayoutPanel.RowStyles.Item(0).Height = (My.Forms.Form1.MainTabControl.ItemSize.Height + My.Forms.Form1.CommandsListView1GroupBox.Height + My.Forms.Form1.BuilderTabToolStrip.Height + 3)
                My.Forms.Form1.InterfaceTableLayoutPanel.RowStyles.Item(1).SizeType = SizeType.AutoSize
                My.Forms.Form1.CommandBox.Dock = DockStyle.Fill
                My.Forms.Form1.Height = MyWindowSizesFor.BuilderTab
            Case Is = 1
                My.Forms.Form1.CommandBox.Visible = False
                My.Forms.Form1.InterfaceTableLayoutPanel.RowStyles.Item(0).SizeType = SizeType.Percent
                My.Forms.Form1.InterfaceTableLayoutPanel.RowStyles.Item(1).SizeType = SizeType.AutoSize
                My.Forms.Form1.Height = MyWindowSizesFor.ExecutionHistoryTab
            Case Is = 2
                My.Forms.Form1.CommandBox.Visible = False
                My.Forms.Form1.InterfaceTableLayoutPanel.RowStyles.Item(0).SizeType = SizeType.Percent
                My.Forms.Form1.InterfaceTableLayoutPanel.RowStyles.Item(1).SizeType = SizeType.AutoSize
                My.Forms.Form1.Height = MyWindowSizesFor.FavoritesTab
            Case Is = 3
                My.Forms.Form1.CommandBox.Visible = False
                My.Forms.Form1.InterfaceTableLayoutPanel.RowStyles.Item(0).SizeType = SizeType.Percent
                My.Forms.Form1.InterfaceTableLayoutPanel.RowStyles.Item(1).SizeType = SizeType.AutoSize
                My.Forms.Form1.Height = MyWindowSizesFor.SearchTab
        End Select

        My.Forms.Form1.InterfaceTableLayoutPanel.ResumeLayout()

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("ProcessMainTabControlLayout", False)
        End If

    End Function

    ''' <summary>
    ''' Places the picture box right under the tab headers and builder toolstrip, and the
    ''' back/forward navigation list 3 pixels lower. Skipped until the form has been created and
    ''' while it is minimised or maximised.
    ''' </summary>
    Public Function InitializeControlTopology() As Integer

        If My.Forms.Form1.Created = True AndAlso My.Forms.Form1.WindowState = FormWindowState.Normal Then
            My.Forms.Form1.PictureBox.Top = (My.Forms.Form1.MainTabControl.ItemSize.Height + My.Forms.Form1.BuilderTabToolStrip.Height)
            My.Forms.Form1.BackForwardNavigationListBox.Top = My.Forms.Form1.PictureBox.Top + 3
        End If

    End Function

    ''' <summary>
    ''' Repaints every row of the last list view from the state of the item it stands for. Each
    ''' row's Tag.MyCommandItemIndex picks the item in globalCurrentMyCommandItemsBrancH_, so the
    ''' rows and the current branch must belong together. Items that ListviewItemIsSet reports as
    ''' set take the set colours (or the read-only pair), the rest the default ones. BeginUpdate and
    ''' EndUpdate keep the list from redrawing once per row.
    ''' </summary>
    Public Function ProcessLastListviewItemsColors(ByVal LastCommandsListView As ListView, ByVal supplementaryDatA_ As ListviewItemSupplementaryDataStructArray) As Boolean

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("ProcessLastListviewItemsColors", True)
        End If

        globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.BeginUpdate()

        Dim baseIndexOfTreeItem_ As Integer
        Dim lastListviewIndexOfTreeItem_ As Integer
        ' CShort converts the bound: an empty list gives -1 and the loop is skipped, while more
        ' than 32768 rows would overflow and throw.
        For baseIndexOfTreeItem_ = 0 To CShort(globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items.Count - 1)
            lastListviewIndexOfTreeItem_ = globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items.Item(baseIndexOfTreeItem_).Tag.MyCommandItemIndex
            If ListviewItemIsSet(globalCurrentMyCommandItemsBrancH_.Item(lastListviewIndexOfTreeItem_)) = True Then
                If globalCurrentMyCommandItemsBrancH_.Item(lastListviewIndexOfTreeItem_).IsReadOnly = False Then
                    ' A Color compared with Nothing is compared with the default Color (Empty), so
                    ' the global set-background colour wins only once one has been assigned;
                    ' otherwise the item's PermanentBgColor is used.
                    If globalSetItemBackgroundColoR_ <> Nothing Then
                        globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items.Item(baseIndexOfTreeItem_).BackColor = globalSetItemBackgroundColoR_
                    Else
                        globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items.Item(baseIndexOfTreeItem_).BackColor = globalCurrentMyCommandItemsBrancH_.Item(lastListviewIndexOfTreeItem_).PermanentBgColor
                    End If
                    If globalCurrentMyCommandItemsBrancH_.Item(lastListviewIndexOfTreeItem_).IsDisabled = True Then
                        globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items.Item(baseIndexOfTreeItem_).ForeColor = globalDisabledItemForegroundColoR_
                        ' Disabled rows get the disabled fore colour and a new 8-point sans-serif
                        ' struck-out font, built afresh for each such row.
                        globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items.Item(baseIndexOfTreeItem_).Font = New Font(FontFamily.GenericSansSerif, 8, FontStyle.Strikeout)
                    Else
                        globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items.Item(baseIndexOfTreeItem_).ForeColor = globalSetItemForegroundColoR_
                        ' Required rows are left alone so they keep the bold font PopulateListview
                        ' gave them; every other enabled row is reset to the regular font in case
                        ' it was struck out earlier.
                        If globalCurrentMyCommandItemsBrancH_.Item(lastListviewIndexOfTreeItem_).IsRequired = False Then
                            globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items.Item(baseIndexOfTreeItem_).Font = globalListviewItemRegularFonT_
                        End If
                    End If
                Else
                    ' Read-only set items keep their current font and take only the read-only
                    ' colour pair.
                    globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items.Item(baseIndexOfTreeItem_).BackColor = globalReadOnlyItemBackgroundColoR_
                    globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items.Item(baseIndexOfTreeItem_).ForeColor = globalReadOnlyItemForegroundColoR_
                End If
            Else
                ' Unset items show their permanent background when its text form is non-empty,
                ' otherwise white, and take the default fore colour rather than the set one.
                If Len(globalCurrentMyCommandItemsBrancH_.Item(lastListviewIndexOfTreeItem_).PermanentBgColor.ToString) > 0 Then
                    globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items.Item(baseIndexOfTreeItem_).BackColor = globalCurrentMyCommandItemsBrancH_.Item(lastListviewIndexOfTreeItem_).PermanentBgColor
                Else
                    globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items.Item(baseIndexOfTreeItem_).BackColor = Color.White
                End If
                If globalCurrentMyCommandItemsBrancH_.Item(lastListviewIndexOfTreeItem_).IsDisabled = True Then
                    globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items.Item(baseIndexOfTreeItem_).ForeColor = globalDisabledItemForegroundColoR_
                    globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items.Item(baseIndexOfTreeItem_).Font = New Font(FontFamily.GenericSansSerif, 8, FontStyle.Strikeout)
                Else
                    globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items.Item(baseIndexOfTreeItem_).ForeColor = globaldefaultItemForegroundColoR_
                    If globalCurrentMyCommandItemsBrancH_.Item(lastListviewIndexOfTreeItem_).IsRequired = False Then
                        globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items.Item(baseIndexOfTreeItem_).Font = globalListviewItemRegularFonT_
                    End If
                End If
            End If
        Next

        Dim listviewItemBuffer As ListViewItem
        Dim listviewIndex As Integer

        ' The selected item is painted after the loop so its selection colours override whatever
        ' the loop gave its row. ListviewIndex -1 marks an item that PopulateListview left out,
        ' which has no row to paint.
        If globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex >= 0 Then
            listviewIndex = globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).ListviewIndex
            If listviewIndex <> -1 Then
                listviewItemBuffer = globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items.Item(listviewIndex)
                listviewItemBuffer.BackColor = globalSelectionBackgroundColoR_
                listviewItemBuffer.ForeColor = globalSelectionForegroundColoR_
            End If
        End If

        globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.EndUpdate()

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("ProcessLastListviewItemsColors", False)
        End If

    End Function

    ''' <summary>
    ''' Shows the input group boxes that match the selected item's InputControlType, places them,
    ''' sets the last list view's height to make room and loads the item's stored values; with no
    ''' selection (-1) it hides them all. Each type has its own If block rather than a Select.
    ''' Layout in pixels: a lone text group sits at Y 215 under a default-height list, while types
    ''' that add a second control shrink the list to 185 and move a group box up to Y 190.
    ''' </summary>
    Public Function ProcessInputControlsVisibilityAndLoadData(ByVal listVieW_ As ListView, ByVal inputCheckboxGrouP_ As GroupBox, ByVal inputTextBoX_ As TextBox, ByVal supplementaryDatA_ As ListviewItemSupplementaryDataStructArray) As Integer

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("ProcessInputControlsVisibilityAndLoadData", True)
        End If

        Dim listViewItemsCollectioN_ As ListView.ListViewItemCollection = listVieW_.Items
        ' Entry 0 of the combo box is always one of these placeholder strings, so combo position n
        ' stands for ComboBoxItems item n-1; the second wording is used when a text field can
        ' supply the value instead.
        Dim unspecifiedComboboxItemStringiF_ As String = "Un-specified"
        Dim unspecifiedComboboxItemstringiF2_ As String = "Un-specified  (enable the text field above)"

        Dim positionvar As New Point
        positionvar.Y = 215
        positionvar.X = 4

        Dim iterator_ As Integer = Nothing

        ' Index of the selected item within the current branch, not a row number; -1 means nothing
        ' is selected.
        Dim selectedListViewItemIndeX_ As Integer = globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex

        If selectedListViewItemIndeX_ <> -1 Then

            ' The flag is cleared while the text box is emptied so its change handler sees an edit
            ' made by code, then set again.
            globalMultiInputTextModifiedByUseR_ = False
            My.Forms.Form1.MultiInputText.Clear()
            globalMultiInputTextModifiedByUseR_ = True
            ' Masking needs both the item's IsPassword and the user setting. And, unlike AndAlso,
            ' evaluates both sides, which is harmless here because both sides are plain property
            ' reads.
            If globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).IsPassword = True And My.Settings.PasswordMaskingEnabled = True Then
                inputTextBoX_.PasswordChar = "*"
                inputTextBoX_.UseSystemPasswordChar = True
            Else
                inputTextBoX_.PasswordChar = ""
                inputTextBoX_.UseSystemPasswordChar = False
            End If
            ' Password values are kept out of autocomplete capture unless the user setting allows
            ' capturing them.
            If globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).IsPassword = True And My.Settings.CapturePasswordsForAutoComplete = False Then
                globalCaptureAutocompletE2_ = False
            Else
                globalCaptureAutocompletE2_ = True
            End If
            If globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).InputControlType < InputControlTypeEnum.TextBox Then

            End If
            ' Plain text input: only the text group shows, disabled for read-only or disabled
            ' items, and filled from TextValue with the user flag cleared so the fill is not taken
            ' as a user edit.
            If globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).InputControlType = InputControlTypeEnum.TextBox Then
                inputCheckboxGrouP_.Hide()
                My.Forms.Form1.ComboBox1GroupBox.Hide()
                globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Height = globalLastCommandsListviewDefaultHeighT_
                My.Forms.Form1.MultiInputTextGroupBox.Location = positionvar
                My.Forms.Form1.MultiInputTextGroupBox.Show()
                globalMultiInputTextModifiedByUseR_ = False
                If globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).IsReadOnly = True Or globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).IsDisabled = True Then
                    My.Forms.Form1.MultiInputTextGroupBox.Enabled = False
                Else
                    My.Forms.Form1.MultiInputTextGroupBox.Enabled = True
                End If
                inputTextBoX_.Text = globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).TextValue
                globalMultiInputTextModifiedByUseR_ = True
            End If
            If globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).InputControlType = InputControlTypeEnum.CheckBox Then
                inputCheckboxGrouP_.Show()
                My.Forms.Form1.ComboBox1GroupBox.Hide()
                My.Forms.Form1.MultiInputTextGroupBox.Hide()
                globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Height = globalLastCommandsListviewDefaultHeighT_
                ' Relies on the first child of the check group box being the CheckBox; any other
                ' control there would make this assignment throw InvalidCastException.
                Dim checkBoxControL_ As CheckBox = inputCheckboxGrouP_.Controls(0)
                ' The box is synced only for writable items and only when it differs, so
                ' CheckedChanged is raised just when the value really changes.
                If globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).IsReadOnly = False Then
                    If globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).IsChecked = True Then
                        If checkBoxControL_.Checked = False Then
                            checkBoxControL_.Checked = True
                        End If
                    Else
                        If checkBoxControL_.Checked = True Then
                            checkBoxControL_.Checked = False
                        End If
                    End If
                End If
                If globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).IsReadOnly = True Or globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).IsDisabled = True Then
                    My.Forms.Form1.InputCheckGroupBox.Enabled = False
                Else
                    My.Forms.Form1.InputCheckGroupBox.Enabled = True
                End If
            End If
            Dim positionvar2_ As New Point
            ' ComboBox and CheckBoxAndCombobox share this path: the check group shows beside the
            ' combo group placed at Y 190, the list shrinks to 185, and the check box mirrors
            ' IsCheckedInListview rather than IsChecked.
            If globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).InputControlType = InputControlTypeEnum.ComboBox Or globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).InputControlType = InputControlTypeEnum.CheckBoxAndCombobox Then
                inputCheckboxGrouP_.Show()
                My.Forms.Form1.MultiInputTextGroupBox.Hide()
                positionvar2_.Y = 190
                positionvar2_.X = 4
                My.Forms.Form1.ComboBox1GroupBox.Location = positionvar2_
                My.Forms.Form1.ComboBox1GroupBox.Show()
                globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Height = 185
                Dim checkBoxControL_ As CheckBox = inputCheckboxGrouP_.Controls(0)
                checkBoxControL_.Checked = globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).IsCheckedInListview
                If globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).IsDisabled = True Then
                    My.Forms.Form1.ComboBox1GroupBox.Enabled = False
                    My.Forms.Form1.InputCheckGroupBox.Enabled = False
                Else
                    My.Forms.Form1.ComboBox1GroupBox.Enabled = True
                    My.Forms.Form1.InputCheckGroupBox.Enabled = True
                End If
                My.Forms.Form1.ComboBox1.BeginUpdate()
                My.Forms.Form1.ComboBox1.Items.Clear()
                My.Forms.Form1.ComboBox1.Items.Add(unspecifiedComboboxItemStringiF_)
                ' Display names are added in ComboBoxItems order after the placeholder, so a list
                ' position is the ComboBoxItems index plus 1.
                For iterator_ = 0 To CShort(globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).ComboBoxItems.Count - 1)
                    My.Forms.Form1.ComboBox1.Items.Add(CapitalizeFirstLetterInString(globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).ComboBoxItems.Item(iterator_).DisplayName))
                Next
                ' CurrentlySelected already holds combo positions: 0 or a negative value selects
                ' the placeholder, and for example 3 selects ComboBoxItems item 2. A stored value
                ' past the last entry would make the SelectedIndex assignment throw.
                If globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).ComboBoxItems.CurrentlySelected > 0 Then
                    ' Cleared before each SelectedIndex assignment so the combo's change handler
                    ' treats the selection as made by code.
                    globalComboBox1ChangedByUseR_ = False
                    My.Forms.Form1.ComboBox1.SelectedIndex = globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).ComboBoxItems.CurrentlySelected
                Else
                    globalComboBox1ChangedByUseR_ = False
                    My.Forms.Form1.ComboBox1.SelectedIndex = 0
                End If
                My.Forms.Form1.ComboBox1.EndUpdate()
            End If
            ' TextAndComboBox: the combo group at Y 215 offers fixed switch values and the text
            ' group at Y 190 a free value. If a combo entry's Switch equals the item's
            ' TextAndComboTextValue, that entry is selected and the text group disabled; if none
            ' matches, the placeholder stays selected and TextAndComboTextValue takes the loaded
            ' text. Example: entries with switches /a and /b and a stored value /b select combo
            ' position 2.
            If globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).InputControlType = InputControlTypeEnum.TextAndComboBox Then
                Dim nullComboItemSelectedBuffer_ As Boolean = True
                inputCheckboxGrouP_.Hide()
                Dim positionvar3_ As New Point
                positionvar3_.Y = 190
                positionvar3_.X = 4
                globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Height = 185
                My.Forms.Form1.ComboBox1GroupBox.Location = positionvar
                My.Forms.Form1.MultiInputTextGroupBox.Location = positionvar3_
                My.Forms.Form1.MultiInputTextGroupBox.Show()
                My.Forms.Form1.ComboBox1GroupBox.Show()
                ' Z-order: the text group and then the list view are brought to the front, so
                ' where the three controls overlap the list is on top, then the text group, then
                ' the combo group.
                My.Forms.Form1.MultiInputTextGroupBox.BringToFront()
                globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.BringToFront()
                If globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).IsReadOnly = True Then
                    My.Forms.Form1.MultiInputTextGroupBox.Enabled = False
                End If
                ' Disabled overrides read-only; for an item that is not disabled the text group's
                ' Enabled follows Not IsReadOnly.
                If globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).IsDisabled = True Then
                    My.Forms.Form1.ComboBox1GroupBox.Enabled = False
                    My.Forms.Form1.MultiInputTextGroupBox.Enabled = False
                Else
                    My.Forms.Form1.ComboBox1GroupBox.Enabled = True
                    My.Forms.Form1.MultiInputTextGroupBox.Enabled = Not globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).IsReadOnly
                End If
                My.Forms.Form1.ComboBox1.BeginUpdate()
                My.Forms.Form1.ComboBox1.Items.Clear()
                My.Forms.Form1.ComboBox1.Items.Add(unspecifiedComboboxItemstringiF2_)
                For iterator_ = 0 To CShort(globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).ComboBoxItems.Count - 1)
                    My.Forms.Form1.ComboBox1.Items.Add(CapitalizeFirstLetterInString(globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).ComboBoxItems.Item(iterator_).DisplayName))
                    Dim comboBoxItemSwitchBuffer As String = globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).ComboBoxItems.Item(iterator_).Switch
                    Dim myCommandItemTextvalueBuffer As String = globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).TextAndComboTextValue

                    ' A match needs a non-empty switch, so an empty stored value never selects an
                    ' entry whose Switch is empty. With several matches the last one wins, since
                    ' the loop keeps going after a match.
                    If comboBoxItemSwitchBuffer = myCommandItemTextvalueBuffer And Len(comboBoxItemSwitchBuffer) > 0 Then
                        globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).ComboBoxItems.CurrentlySelected = iterator_ + 1
                        globalComboBox1ChangedByUseR_ = False
                        nullComboItemSelectedBuffer_ = False
                        My.Forms.Form1.ComboBox1.SelectedIndex = iterator_ + 1
                        My.Forms.Form1.MultiInputTextGroupBox.Enabled = False
                    End If
                Next
                My.Forms.Form1.ComboBox1.EndUpdate()

                ' The text is loaded after the combo, so a matched entry leaves the text visible
                ' but in a disabled group; the user flag is cleared around the fill as elsewhere.
                globalMultiInputTextModifiedByUseR_ = False
                inputTextBoX_.Text = globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).TextValue
                globalMultiInputTextModifiedByUseR_ = True
                ' No entry matched: the placeholder is selected and the text box content becomes
                ' the value, so TextAndComboTextValue takes the item's TextValue.
                If nullComboItemSelectedBuffer_ = True Then
                    globalComboBox1ChangedByUseR_ = False
                    My.Forms.Form1.ComboBox1.SelectedIndex = 0
                    globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).TextAndComboTextValue = inputTextBoX_.Text
                End If
            End If
            ' TextAndCheckBox: check group plus text group at Y 190; both are disabled for
            ' disabled items, the box follows IsChecked only when it differs, and the text comes
            ' from CheckboxAndTextboxValue rather than TextValue.
            If globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).InputControlType = InputControlTypeEnum.TextAndCheckBox Then
                inputCheckboxGrouP_.Show()
                My.Forms.Form1.ComboBox1GroupBox.Hide()
                Dim positionvar3_ As New Point
                positionvar3_.Y = 190
                positionvar3_.X = 4
                My.Forms.Form1.MultiInputTextGroupBox.Location = positionvar3_
                globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Height = 185
                My.Forms.Form1.MultiInputTextGroupBox.Show()
                Dim checkBoxControL_ As CheckBox = inputCheckboxGrouP_.Controls(0)
                If globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).IsDisabled = True Then
                    My.Forms.Form1.MultiInputTextGroupBox.Enabled = False
                    My.Forms.Form1.InputCheckGroupBox.Enabled = False
                Else
                    My.Forms.Form1.MultiInputTextGroupBox.Enabled = True
                    My.Forms.Form1.InputCheckGroupBox.Enabled = True
                End If
                If globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).IsChecked = True Then
                    If checkBoxControL_.Checked = False Then
                        checkBoxControL_.Checked = True
                    End If
                Else
                    If checkBoxControL_.Checked = True Then
                        checkBoxControL_.Checked = False
                    End If
                End If
                globalMultiInputTextModifiedByUseR_ = False
                inputTextBoX_.Text = globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).CheckboxAndTextboxValue
                globalMultiInputTextModifiedByUseR_ = True
            End If

            ' Runs after the layout above so it sees the text box's final size; it reads the item
            ' again, so the index must still be valid in the current branch.
            ProcessBrowseButton(selectedListViewItemIndeX_)

        Else
            ' No selection: every input group is hidden and the list gets its default height back.
            My.Forms.Form1.MultiInputTextGroupBox.Hide()
            My.Forms.Form1.ComboBox1GroupBox.Hide()
            inputCheckboxGrouP_.Hide()
            globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Height = globalLastCommandsListviewDefaultHeighT_

        End If

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("ProcessInputControlsVisibilityAndLoadData", False)
        End If

    End Function

    ''' <summary>
    ''' Shows the browse button for items whose BrowseDialogType is above 0 by narrowing the text
    ''' box by the button width plus 3 pixels. The narrowing happens only while the text box still
    ''' reaches past the button's left edge, so repeated calls do not shrink it again. Example:
    ''' button left 360, width 25, text box right edge 380 leaves the right edge at 352. Other items
    ''' get the full group width less globalControlsRightmargiN_ and no button.
    ''' </summary>
    Public Function ProcessBrowseButton(ByVal selectedListViewItemIndeX_ As Integer) As Integer

        If globalCurrentMyCommandItemsBrancH_.Item(selectedListViewItemIndeX_).BrowseDialogType > 0 Then

            If My.Forms.Form1.MultiInputText.Right > My.Forms.Form1.BrowseButton.Left Then
                My.Forms.Form1.MultiInputText.Width -= (My.Forms.Form1.BrowseButton.Width + 3)
                My.Forms.Form1.BrowseButton.Visible = True
            End If

        Else
            My.Forms.Form1.MultiInputText.Width = My.Forms.Form1.MultiInputTextGroupBox.Width - globalControlsRightmargiN_
            My.Forms.Form1.BrowseButton.Visible = False
        End If

    End Function

    ''' <summary>
    ''' Builds the command twice in one pass. The coloured copy goes into a RichTextBox for display,
    ''' with password values masked. The plain copy goes into plainCommandTexT_ with the real values. Items
    ''' are read 1-based from commandS_.Item_ and joined in order. The plain copy is trimmed and
    ''' returned.
    ''' </summary>
    Public Function ColourFormatToCommandTextBox(ByVal headeR_ As String, ByVal commandS_ As CommandStructArray, ByVal commandTextBoX_ As RichTextBox, Optional ByVal pasteToCommandTextBoX_ As Boolean = True, Optional ByVal updateFinalInternalAndExternelVaribleS_ As Boolean = True) As String

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("ColourFormatToCommandTextBox", True)
        End If

        ' Scratch boxes: textforcompositetextbox_ holds the current item's switch and
        ' textBufferForDeltaTextBox_ its text value, each coloured as a whole, while
        ' compositeTextboxBuffer_ collects the coloured command. All take the CommandBox font so
        ' the RTF later placed in CommandBox carries the same font, and all are disposed before
        ' returning.
        Dim compositeTextboxBuffer_ As New RichTextBox

        Dim deltaTextboxBuffer_ As New RichTextBox

        Dim iterator_ As Integer
        Dim cursorInsertionPoint_ As Integer
        Dim quotedasinglecmd_ As Boolean
        Dim atTextValueOfConcatenatedItemCurrently_ As Boolean
        Dim mirror_header_ As String
        Dim highlidhtusedinfinal_ As Boolean
        Dim lastAppendToNextTextItemIndex_ As Integer
        Dim firstappendtonexttextiteminindex_ As Integer
        Dim plainCommandTexT_ As String

        Dim textforcompositetextbox_ As New RichTextBox

        Dim textBufferForDeltaTextBox_ As New RichTextBox

        compositeTextboxBuffer_.Font = My.Forms.Form1.CommandBox.Font
        deltaTextboxBuffer_.Font = My.Forms.Form1.CommandBox.Font
        textforcompositetextbox_.Font = My.Forms.Form1.CommandBox.Font
        textBufferForDeltaTextBox_.Font = My.Forms.Form1.CommandBox.Font

        iterator_ = 1
        cursorInsertionPoint_ = -1
        quotedasinglecmd_ = False
        atTextValueOfConcatenatedItemCurrently_ = False
        lastAppendToNextTextItemIndex_ = 0
        firstappendtonexttextiteminindex_ = 0
        highlidhtusedinfinal_ = False
        mirror_header_ = ""
        compositeTextboxBuffer_.Text = ""
        deltaTextboxBuffer_.Text = ""
        textBufferForDeltaTextBox_.Text = ""
        textforcompositetextbox_.Text = ""
        plainCommandTexT_ = ""

        ' Static values survive between calls. commandQuoteDeterminer_ is True only while the
        ' first item of the loop is processed: it lets that item's switch be capitalised and
        ' suppresses the space before it, is set False after each item and set back to True at the
        ' end for the next call.
        Static commandQuoteDeterminer_ As Boolean = True
        Static stringbuffer1_ As String = ""

        Dim quotetextvalue_ As Boolean
        Dim musttextquote_ As Boolean
        Dim musquote_ As Boolean
        ' Quoting state: multiLineQuoteCurrently_ records that an opening quote was written for
        ' this item so no second one is added; musquote_ marks an open quoting group;
        ' syntaxgrpctr_ and perviousQuotedGroupIndex_ hold the Index of the group's first and last
        ' members, before and after which the group quotes go.
        Dim multiLineQuoteCurrently_ As Boolean = False
        Dim syntaxgrpctr_ As Integer = 0
        Dim perviousQuotedGroupIndex_ As Integer = 0

        Dim maskedCharacterIndeX_ As Integer
        Dim quotingGroupItemIndeX_ As Integer

        My.Forms.Form1.CommandBox.Enabled = True

        ' In evaluation mode, with no executions left and a pro command set depth above 0, the
        ' command box is disabled; it is enabled just before so every other case leaves it usable.
        If GetRemainingExecutions() = 0 And globalEvaluationSwitcH_ = True AndAlso globalProCommandSetDeptH_ > 0 Then
            My.Forms.Form1.CommandBox.Enabled = False
        End If

        ' Item_ is 1-based, so items 1 to Count are visited in order. Each pass may append a
        ' space, the switch, another space and the text value, with quotes where the item's flags
        ' ask for them, to both the coloured and the plain copy.
        For iterator_ = 1 To commandS_.Count

            If Len(commandS_.Item_(iterator_).Switch) > 0 Then

                ' Only the first item's switch is capitalised, and only if that item is not case
                ' sensitive; all later switches are copied as stored.
                If commandQuoteDeterminer_ = True And commandS_.Item_(iterator_).IsCaseSensitive = False Then
                    stringbuffer1_ = CapitalizeFirstLetterInString(commandS_.Item_(iterator_).Switch)
                Else
                    stringbuffer1_ = commandS_.Item_(iterator_).Switch
                End If

                textforcompositetextbox_.AppendText(stringbuffer1_)
                ' Colour for the switch: the root colour for the command root, highlight colours
                ' when this is the highlighted item and switch highlighting is on (remembered for
                ' globalCommandBoxItemIsHighlighteD_), otherwise the switch colour on the command
                ' box background.
                If commandS_.Item_(iterator_).IsCommandRoot = True Then
                    textforcompositetextbox_.ForeColor = globalcommandrootForegroundColoR_
                    textforcompositetextbox_.BackColor = My.Forms.Form1.CommandBox.BackColor
                Else
                    If commandS_.HighlightedItem = iterator_ And My.Settings.SelectedSwitchSyntaxHighlightingEnabled = True Then
                        textforcompositetextbox_.BackColor = globalHighlightedcommandBackgroundColoR_
                        textforcompositetextbox_.ForeColor = globalHighlightedcommandForegroundColoR_
                        highlidhtusedinfinal_ = True
                    Else
                        textforcompositetextbox_.ForeColor = globalcommandswitchForegroundColoR_
                        textforcompositetextbox_.BackColor = My.Forms.Form1.CommandBox.BackColor
                    End If
                End If
                ' Switch-and-text quoting: with QuoteWithSwitch, a space in the switch or the
                ' text, and no quoting group, one pair of quotes wraps switch and text together.
                ' Example: switch /title: with text My Window gives "/title: My Window", or
                ' "/title:My Window" when ConcatenateTextValueToPrevText is set.
                If commandS_.Item_(iterator_).QuoteWithSwitch = True And (InStr(commandS_.Item_(iterator_).Switch, " ", CompareMethod.Text) > 0 Or InStr(commandS_.Item_(iterator_).Text, " ", CompareMethod.Text) > 0) And commandS_.Item_(iterator_).QuotingGroup = 0 Then
                    musttextquote_ = True
                Else
                    musttextquote_ = False
                End If
            End If

            If Len(commandS_.Item_(iterator_).Text) > 0 Then

                ' Masked values show one asterisk per character in the box. mirror_header_ keeps
                ' the real text for plainCommandTexT_, so "abc" is displayed as *** but returned as abc.
                If commandS_.Item_(iterator_).IsPassword = True And My.Settings.PasswordMaskingEnabled = True Then
                    mirror_header_ = commandS_.Item_(iterator_).Text
                    For maskedCharacterIndeX_ = 1 To commandS_.Item_(iterator_).Text.Length
                        textBufferForDeltaTextBox_.AppendText("*")
                    Next
                Else
                    mirror_header_ = ""
                    textBufferForDeltaTextBox_.AppendText(commandS_.Item_(iterator_).Text)
                End If
                ' The text value takes the highlight colours like the switch; otherwise it is
                ' white, or the switch colour when ForceTextValueColorToSwitchColor is set.
                If commandS_.HighlightedItem = iterator_ And My.Settings.SelectedSwitchSyntaxHighlightingEnabled = True Then
                    textBufferForDeltaTextBox_.BackColor = globalHighlightedcommandBackgroundColoR_
                    textBufferForDeltaTextBox_.ForeColor = globalHighlightedcommandForegroundColoR_
                    highlidhtusedinfinal_ = True
                Else
                    If commandS_.Item_(iterator_).ForceTextValueColorToSwitchColor = True Then
                        textBufferForDeltaTextBox_.ForeColor = globalcommandswitchForegroundColoR_
                    Else
                        textBufferForDeltaTextBox_.ForeColor = Color.White
                    End If
                    textBufferForDeltaTextBox_.BackColor = My.Forms.Form1.CommandBox.BackColor
                End If
                ' And binds tighter than Or, so this reads AlwaysQuote Or (AutoQuote And a space
                ' in the text And no quoting group): AlwaysQuote quotes the text even inside a
                ' quoting group, AutoQuote only outside one. Example: AutoQuote with text C:\My
                ' Files gives "C:\My Files", while C:\Files stays unquoted.
                If commandS_.Item_(iterator_).AlwaysQuote = True Or (commandS_.Item_(iterator_).AutoQuote = True And InStr(commandS_.Item_(iterator_).Text, " ", CompareMethod.Text) > 0) And commandS_.Item_(iterator_).QuotingGroup = 0 Then
                    quotetextvalue_ = True
                Else
                    quotetextvalue_ = False
                End If
            End If

            If Len(textforcompositetextbox_.Text) > 0 Or Len(textBufferForDeltaTextBox_.Text) > 0 Then
                compositeTextboxBuffer_.SelectionBackColor = My.Forms.Form1.CommandBox.BackColor
                ' When the item has a switch or text, belongs to a quoting group, is not the last
                ' item and no group quote is open, the run of consecutive items sharing its
                ' QuotingGroup is scanned. A space in any member's switch or text sets musquote_;
                ' the first member's Index marks where the quote opens and the last member's where
                ' it closes. Example: items 3 to 5 in group 2, item 4's text holding a space, put
                ' one quote before item 3 and one after item 5.
                If commandS_.Item_(iterator_).QuotingGroup > 0 And iterator_ < commandS_.Count And musquote_ = False Then
                    syntaxgrpctr_ = commandS_.Item_(iterator_).Index
                    For quotingGroupItemIndeX_ = iterator_ To commandS_.Count
                        If commandS_.Item_(quotingGroupItemIndeX_).QuotingGroup <> commandS_.Item_(iterator_).QuotingGroup Then
                            Exit For
                        End If
                        If InStr(commandS_.Item_(quotingGroupItemIndeX_).Text, " ", CompareMethod.Text) > 0 Or InStr(commandS_.Item_(quotingGroupItemIndeX_).Switch, " ", CompareMethod.Text) > 0 Then
                            musquote_ = True
                        End If
                        perviousQuotedGroupIndex_ = commandS_.Item_(quotingGroupItemIndeX_).Index
                    Next
                End If
            End If

            If Len(textforcompositetextbox_.Text) > 0 Then
                ' A space precedes the switch only when something has already been written and
                ' none of these hold: ConcatenateSwitchToPrevText is set; the previous item had
                ' AppendToNextText, this item's Index follows it by one and this item has no text;
                ' or this is the first item. The plain copy gets the same space so both copies
                ' stay aligned.
                If commandS_.Item_(iterator_).ConcatenateSwitchToPrevText = False And Not (atTextValueOfConcatenatedItemCurrently_ = True And commandS_.Item_(iterator_).Index = lastAppendToNextTextItemIndex_ + 1 And Len(commandS_.Item_(iterator_).Text) = 0) And commandQuoteDeterminer_ = False Then
                    If Len(compositeTextboxBuffer_.Text) > 0 Then
                        compositeTextboxBuffer_.AppendText(" ")
                    End If
                    If Len(plainCommandTexT_) > 0 Then
                        plainCommandTexT_ = plainCommandTexT_ & " "
                    End If
                End If
                ' Quote characters written before the switch are white on the selection background
                ' unless this is the highlighted item outside an open group, in which case they
                ' take the switch's highlight colours.
                If commandS_.HighlightedItem <> iterator_ Or musquote_ = True Then
                    compositeTextboxBuffer_.SelectionColor = Color.White
                    compositeTextboxBuffer_.SelectionBackColor = My.Forms.Form1.CommandBox.SelectionBackColor
                Else
                    compositeTextboxBuffer_.SelectionColor = textforcompositetextbox_.SelectionColor
                    compositeTextboxBuffer_.SelectionBackColor = textforcompositetextbox_.SelectionBackColor
                End If
                ' The group's opening quote goes before the switch of its first member;
                ' multiLineQuoteCurrently_ then stops the text part from adding another.
                If musquote_ = True And syntaxgrpctr_ = commandS_.Item_(iterator_).Index Then
                    compositeTextboxBuffer_.AppendText(ChrW(34))
                    multiLineQuoteCurrently_ = True
                    plainCommandTexT_ = plainCommandTexT_ & ChrW(34)
                End If
                ' Opening quote of the switch-and-text pair; it is closed after the text further
                ' down.
                If musttextquote_ = True Then
                    compositeTextboxBuffer_.AppendText(ChrW(34))
                    multiLineQuoteCurrently_ = True
                    plainCommandTexT_ = plainCommandTexT_ & ChrW(34)
                End If
                ' The switch's own colours are copied from the scratch box's selection just before
                ' appending, so only this run takes them.
                compositeTextboxBuffer_.SelectionColor = textforcompositetextbox_.SelectionColor
                compositeTextboxBuffer_.SelectionBackColor = textforcompositetextbox_.SelectionBackColor
                compositeTextboxBuffer_.AppendText(textforcompositetextbox_.Text)
                plainCommandTexT_ = plainCommandTexT_ & textforcompositetextbox_.Text
            End If

            If Len(textBufferForDeltaTextBox_.Text) > 0 Then

                ' The text value is separated from whatever precedes it, its own switch included,
                ' unless ConcatenateTextValueToPrevText is set or the previous item's
                ' AppendToNextText joins the two. Example: switch /n with text 5 gives /n 5, or
                ' /n5 when concatenated.
                If commandS_.Item_(iterator_).ConcatenateTextValueToPrevText = False And Not (atTextValueOfConcatenatedItemCurrently_ = True And commandS_.Item_(iterator_).Index = lastAppendToNextTextItemIndex_ + 1) Then
                    If Len(compositeTextboxBuffer_.Text) > 0 Then
                        compositeTextboxBuffer_.AppendText(" ")
                    End If
                    If Len(plainCommandTexT_) > 0 Then
                        plainCommandTexT_ = plainCommandTexT_ & " "
                    End If
                End If

                If commandS_.HighlightedItem <> iterator_ Or musquote_ = True Then
                    compositeTextboxBuffer_.SelectionColor = Color.White
                    compositeTextboxBuffer_.SelectionBackColor = My.Forms.Form1.CommandBox.BackColor
                Else
                    compositeTextboxBuffer_.SelectionColor = textBufferForDeltaTextBox_.SelectionColor
                    compositeTextboxBuffer_.SelectionBackColor = textBufferForDeltaTextBox_.SelectionBackColor
                End If
                ' If the group's first member has no switch, its opening quote is written here
                ' instead, before the text.
                If musquote_ = True And syntaxgrpctr_ = commandS_.Item_(iterator_).Index And multiLineQuoteCurrently_ = False Then
                    compositeTextboxBuffer_.AppendText(ChrW(34))
                    plainCommandTexT_ = plainCommandTexT_ & ChrW(34)
                End If

                If musttextquote_ = True And multiLineQuoteCurrently_ = False Then
                    compositeTextboxBuffer_.AppendText(ChrW(34))
                    plainCommandTexT_ = plainCommandTexT_ & ChrW(34)
                    multiLineQuoteCurrently_ = True
                End If

                ' Quotes from quotetextvalue_ wrap just the text value, inside any group or pair
                ' quote already opened.
                If quotetextvalue_ = True Then
                    compositeTextboxBuffer_.AppendText(ChrW(34))
                    plainCommandTexT_ = plainCommandTexT_ & ChrW(34)
                End If
                compositeTextboxBuffer_.SelectionColor = textBufferForDeltaTextBox_.SelectionColor
                compositeTextboxBuffer_.SelectionBackColor = textBufferForDeltaTextBox_.SelectionBackColor
                compositeTextboxBuffer_.AppendText(textBufferForDeltaTextBox_.Text)
                If Len(mirror_header_) > 0 Then
                    plainCommandTexT_ = plainCommandTexT_ & mirror_header_
                Else
                    plainCommandTexT_ = plainCommandTexT_ & textBufferForDeltaTextBox_.Text
                End If

                ' Colours go back to white before the closing text quote unless this item is
                ' highlighted, so the closing quote is drawn like the opening one.
                If commandS_.HighlightedItem <> iterator_ Then
                    compositeTextboxBuffer_.SelectionColor = Color.White
                    compositeTextboxBuffer_.SelectionBackColor = My.Forms.Form1.CommandBox.SelectionBackColor
                End If

                If quotetextvalue_ = True Then
                    compositeTextboxBuffer_.AppendText(ChrW(34))
                    plainCommandTexT_ = plainCommandTexT_ & ChrW(34)
                End If
            End If

            ' Colours are reset before any closing quotes and before the next item's leading
            ' space, which would otherwise take this item's colours.
            If commandS_.HighlightedItem <> iterator_ Or musquote_ = True Then
                compositeTextboxBuffer_.SelectionColor = Color.White
                compositeTextboxBuffer_.SelectionBackColor = My.Forms.Form1.CommandBox.SelectionBackColor
            End If

            ' Closes the switch-and-text pair; an open group quote (musquote_ set) stays open
            ' until the group's last member.
            If multiLineQuoteCurrently_ = True And musquote_ = False Then
                compositeTextboxBuffer_.AppendText(ChrW(34))
                plainCommandTexT_ = plainCommandTexT_ & ChrW(34)
            End If

            ' Closes the group after its last member and clears musquote_, so a later item can
            ' start a new group.
            If musquote_ = True And perviousQuotedGroupIndex_ = commandS_.Item_(iterator_).Index Then
                compositeTextboxBuffer_.AppendText(ChrW(34))
                plainCommandTexT_ = plainCommandTexT_ & ChrW(34)
                musquote_ = False
            End If

            ' Per-item state is reset here; only the AppendToNextText mark and the item's Index
            ' carry into the next pass, for the joining rules above.
            multiLineQuoteCurrently_ = False
            atTextValueOfConcatenatedItemCurrently_ = False
            quotedasinglecmd_ = False
            musttextquote_ = False
            commandQuoteDeterminer_ = False

            ' lastAppendToNextTextItemIndex_ is set on every pass, so the join test compares the
            ' next item's Index with this one's, while atTextValueOfConcatenatedItemCurrently_ is
            ' True only after an item with AppendToNextText.
            If commandS_.Item_(iterator_).AppendToNextText = True Then atTextValueOfConcatenatedItemCurrently_ = True
            lastAppendToNextTextItemIndex_ = commandS_.Item_(iterator_).Index

            textforcompositetextbox_.Text = ""
            textBufferForDeltaTextBox_.Text = ""
        Next
        globalCommandBoxItemIsHighlighteD_ = highlidhtusedinfinal_


        ' Only when asked does CommandBox receive the coloured RTF; callers that just need the
        ' string pass False and leave the box untouched.
        If pasteToCommandTextBoX_ = True Then
            If commandTextBoX_.TextLength > 0 Then
                commandTextBoX_.Text = commandTextBoX_.Text.Remove(0, commandTextBoX_.TextLength - 1)
            End If
            commandTextBoX_.Rtf = commandTextBoX_.Rtf.Insert(0, compositeTextboxBuffer_.Rtf)

            If cursorInsertionPoint_ <> -1 Then
                commandTextBoX_.SelectionStart = cursorInsertionPoint_
                commandTextBoX_.ScrollToCaret()
                commandTextBoX_.SelectionStart = 0
            End If
        End If

        ' The internal string is the plain copy with real values; the external string is the box
        ' text, where password values appear as asterisks. Both are trimmed at each end.
        If updateFinalInternalAndExternelVaribleS_ = True Then
            globalInternalFinalCommandStrinG_ = Trim(plainCommandTexT_)
            globalExternalFinalCommandStrinG_ = Trim(compositeTextboxBuffer_.Text)
        End If

        ' The return value is always the trimmed plain copy, whether or not the box and the
        ' globals were updated.
        ColourFormatToCommandTextBox = Trim(plainCommandTexT_)

        compositeTextboxBuffer_.Dispose()
        deltaTextboxBuffer_.Dispose()
        textforcompositetextbox_.Dispose()
        textBufferForDeltaTextBox_.Dispose()

        ' Restores first-item mode so the next call capitalises and leaves unspaced its own first
        ' switch.
        commandQuoteDeterminer_ = True

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("ColourFormatToCommandTextBox", False)
        End If

    End Function

    ''' <summary>
    ''' Copies only the selection colours, which decide the colour of text appended to the
    ''' destination next.
    ''' </summary>
    Public Function CopyTextboxForeAndBackColors(ByVal sourceTextboX_ As RichTextBox, ByVal destinationTextboX_ As RichTextBox) As Integer

        destinationTextboX_.SelectionBackColor = sourceTextboX_.SelectionBackColor
        destinationTextboX_.SelectionColor = sourceTextboX_.SelectionColor

    End Function

    ''' <summary>
    ''' Arrow-key navigation in the last list view. It acts only while that list has a selected row
    ''' and the combo box is closed, so Up and Down in an open drop-down stay with the combo; Tab is
    ''' ignored. Down selects the next row unless already on the last row, then always calls
    ''' PassFocus and ProcessHelp; Up selects the previous row unless on row 0 and calls PassFocus
    ''' only when it moved.
    ''' </summary>
    Public Function SelectAboveOrBelowCurrentlySelectedListview7Item(ByVal listVieW_ As ListView, ByVal pressedKeY_ As KeyEventArgs) As Integer

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("SelectAboveOrBelowCurrentlySelectedListview7Item", True)
        End If

        If globalIndexOfCurrentlySelectedItemInListvieW_(MyListviewIndexes.LastCommandsListview) <> -1 And My.Forms.Form1.ComboBox1.DroppedDown = False And globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.SelectedItems.Count > 0 Then
            ' Bounds are checked with the stored selected index while the new row is computed from
            ' the list's first selected index, so the two are expected to match.
            Dim currentlyselecteditemindex_ As Integer = globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.SelectedIndices(0)
            If pressedKeY_.KeyCode <> Keys.Tab Then
                If pressedKeY_.KeyCode = Keys.Down Then
                    If globalIndexOfCurrentlySelectedItemInListvieW_(MyListviewIndexes.LastCommandsListview) < (listVieW_.Items.Count - 1) Then
                        ' Cleared around the selection made by code so the selection handler does
                        ' not treat it as a user click.
                        globalLastCommandsListviewItemSelectedByUseR_ = False
                        globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items.Item(currentlyselecteditemindex_ + 1).Selected = True
                        globalLastCommandsListviewItemSelectedByUseR_ = True
                    End If
                    PassFocus()
                    ProcessHelp()
                ElseIf pressedKeY_.KeyCode = Keys.Up Then
                    If globalIndexOfCurrentlySelectedItemInListvieW_(MyListviewIndexes.LastCommandsListview) > 0 Then
                        globalLastCommandsListviewItemSelectedByUseR_ = False
                        globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items.Item(currentlyselecteditemindex_ - 1).Selected = True
                        globalLastCommandsListviewItemSelectedByUseR_ = True
                        PassFocus()
                    End If
                End If
            End If
        End If


        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("SelectAboveOrBelowCurrentlySelectedListview7Item", False)
        End If

    End Function

    ''' <summary>
    ''' Resets every writable item in the current branch while keeping its row: ListviewIndex is
    ''' saved, the item is replaced by what CopyModifiableMyCommandItemProperties returns for a
    ''' fresh MyCommandItem and the current item, and the index is written back. The row's tick is
    ''' cleared under globalCallFromResetListVieW_ so handlers can tell the reset from a click.
    ''' Read-only items keep their values, but every item's combo choice returns to 0, the
    ''' placeholder, and shared-value items go through ProcessSharedItems with True.
    ''' </summary>
    Public Function ResetListView(ByVal listVieW_ As ListView, ByVal supplementaryDatA_ As MyCommandItemCollection) As Integer

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("ResetListView", True)
        End If

        Dim iterator_ As Integer

        For iterator_ = 0 To (globalCurrentMyCommandItemsBrancH_.Count - 1)
            If globalCurrentMyCommandItemsBrancH_.Item(iterator_).IsReadOnly = False Then

                ProcessListviewItemFlags()

                Dim listViewIndexBufferVariable_ As Integer
                Dim myCommandItemsBufferStruc As New MyCommandItem
                listViewIndexBufferVariable_ = globalCurrentMyCommandItemsBrancH_.Item(iterator_).ListviewIndex
                globalCallFromResetListVieW_ = True
                globalCurrentMyCommandItemsBrancH_.Item(iterator_) = CopyModifiableMyCommandItemProperties(myCommandItemsBufferStruc, globalCurrentMyCommandItemsBrancH_.Item(iterator_), True)
                globalCurrentMyCommandItemsBrancH_.Item(iterator_).ListviewIndex = listViewIndexBufferVariable_

                ' Items without a row (ListviewIndex -1) have no tick to clear.
                If listViewIndexBufferVariable_ <> -1 Then
                    listVieW_.Items.Item(listViewIndexBufferVariable_).Checked = False
                End If

                globalCallFromResetListVieW_ = False

                If Len(globalCurrentMyCommandItemsBrancH_.Item(iterator_).DependencyPolicies) > 0 Then

                End If

            End If

            If globalCurrentMyCommandItemsBrancH_.Item(iterator_).ComboBoxItems.Count > 0 Then
                globalCurrentMyCommandItemsBrancH_.Item(iterator_).ComboBoxItems.CurrentlySelected = 0
            End If

            If globalCurrentMyCommandItemsBrancH_.Item(iterator_).SharedValuesGroupIndex > 0 Then
                ProcessSharedItems(globalCurrentMyCommandItemsBrancH_.Item(iterator_), True)
            End If
        Next

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("ResetListView", False)
        End If

    End Function

    ''' <summary>
    ''' Gives keyboard focus to the first usable input: the text group, then the combo group, then
    ''' the check group, then the Dummy control, else the last list view. A control counts only when
    ''' its group is both visible and enabled, so hidden or disabled inputs never take focus.
    ''' </summary>
    Public Function PassFocus() As Integer

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("PassFocus", True)
        End If

        If My.Forms.Form1.MultiInputTextGroupBox.Visible = True And My.Forms.Form1.MultiInputTextGroupBox.Enabled = True Then
            My.Forms.Form1.MultiInputText.Focus()
        ElseIf My.Forms.Form1.ComboBox1GroupBox.Visible = True And My.Forms.Form1.ComboBox1GroupBox.Enabled = True Then
            My.Forms.Form1.ComboBox1.Focus()
        ElseIf My.Forms.Form1.InputCheckGroupBox.Visible = True And My.Forms.Form1.InputCheckGroupBox.Enabled = True Then
            My.Forms.Form1.InputCheckBox.Focus()
        ElseIf My.Forms.Form1.Dummy.Visible = True And My.Forms.Form1.Dummy.Enabled = True Then
            My.Forms.Form1.Dummy.Focus()
        Else
            globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Focus()
        End If

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("PassFocus", False)
        End If

    End Function

    ''' <summary>
    ''' Runs a command list's SelectedIndexChanged handler directly, with Nothing as sender and
    ''' event args, for levels 1 to 6; any other level does nothing, so the handlers must cope with
    ''' Nothing for both arguments.
    ''' </summary>
    Public Function TriggerCommandsListviewSelectedIndexChanged(ByVal leveL_ As Integer) As Integer

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("TriggerCommandsListviewSelectedIndexChanged", True)
        End If

        Dim noObjecT_ As Object = Nothing
        Dim noEvenT_ As EventArgs = Nothing
        Select Case leveL_
            Case Is = 1
                My.Forms.Form1.CommandsListView1_SelectedIndexChanged(noObjecT_, noEvenT_)
            Case Is = 2
                My.Forms.Form1.CommandsListView2_SelectedIndexChanged(noObjecT_, noEvenT_)
            Case Is = 3
                My.Forms.Form1.CommandsListView3_SelectedIndexChanged(noObjecT_, noEvenT_)
            Case Is = 4
                My.Forms.Form1.CommandsListView4_SelectedIndexChanged(noObjecT_, noEvenT_)
            Case Is = 5
                My.Forms.Form1.CommandsListView5_SelectedIndexChanged(noObjecT_, noEvenT_)
            Case Is = 6
                My.Forms.Form1.CommandsListView6_SelectedIndexChanged(noObjecT_, noEvenT_)
        End Select

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("TriggerCommandsListviewSelectedIndexChanged", False)
        End If

    End Function

    ''' <summary>
    ''' Shows list view deptH_ filled with the tree level after previousdeptH_ and clears the lists
    ''' that follow it. A list already showing the same parent is rebuilt only when
    ''' globalExposeAndPopulateOverrideBranchToExposeIsAlreadyInListvieW_ is set, and always at
    ''' depth 7. Selection is then restored from the branch's current item, either by selecting its
    ''' row or by rerunning the list's handler. The globalCallFromExposeAndPopulateNextListvieW_ and
    ''' globalExposingAndPopulatinG_ flags are held while this runs so handlers can tell.
    ''' </summary>
    Public Function ExposeAndPopulateNextListview(ByVal deptH_ As Integer, ByVal previousdeptH_ As Integer, Optional ByVal setCurrentlySelecteD_ As Boolean = True) As Integer

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("ExposeAndPopulateNextListview", True)
        End If

        My.Forms.Form1.BackForwardNavigationListBox.Visible = False
        globalExposingAndPopulatinG_ = True

        ' Autocomplete is captured from the input as it stands before the lists change.
        CaptureAutocomplete()

        Dim iterator_ As Integer
        Dim repopulateListviewBoolean_ As Boolean = False
        Dim clearAndPopulateSubsequentBuffer_ As Boolean = False
        Dim currentlySelectedBuffer_ As Boolean = False

        globalCallFromExposeAndPopulateNextListvieW_ = True

        ' At the first level in evaluation mode the default item fore colour is forced to black
        ' before rows are built, since PopulateListview paints every row with it.
        If deptH_ = 1 And globalEvaluationSwitcH_ = True Then
            globaldefaultItemForegroundColoR_ = Color.Black
        End If

        ' The branch shown is level previousdeptH_ + 1, and it becomes the current branch for
        ' every other function here; an empty level leaves the lists as they were, apart from the
        ' quick tutor below.
        globalCurrentMyCommandItemsBrancH_ = GetMyCommandsTreeLevel(previousdeptH_ + 1)

        If globalCurrentMyCommandItemsBrancH_.Count > 0 Then

            Dim clearSublistviewsBoolean_ As Boolean
            ' Depth 7 is the last list view; it alone takes the last-list path for clearing and
            ' populating.
            If deptH_ = 7 Then
                clearSublistviewsBoolean_ = True
            Else
                clearSublistviewsBoolean_ = False
            End If

            If deptH_ = 1 Then
                My.Forms.Form1.CommnadCategoryToolStripDropDownButton.Text = GetMyCommandTreeName(globalCurrentMyListviewTreeIndeX_, 0)
            End If


            ' A different parent name means the list shows another branch, so it is cleared and
            ' redrawing is held; clearAndPopulateSubsequentBuffer_ makes sure the matching
            ' EndUpdate runs exactly once, either before EnsureVisible or at the end.
            If (globalListviewArraY_.Item(deptH_).ParentCommandName = (globalCurrentMyCommandItemsBrancH_.ParentName)) = False Then
                globalListviewArraY_.Item(deptH_).Listview_.BeginUpdate()
                globalListviewArraY_.Item(deptH_).Listview_.Clear()
                clearAndPopulateSubsequentBuffer_ = True
            Else
                If globalExposeAndPopulateOverrideBranchToExposeIsAlreadyInListvieW_ = True Then
                    repopulateListviewBoolean_ = False
                Else
                    repopulateListviewBoolean_ = True
                End If
            End If

            ' Selection memory for this level and for the last list view is forgotten, since the
            ' rows are about to change.
            globalIndexOfCurrentlySelectedItemInListvieW_(deptH_) = -1
            globalIndexOfPreviouslySelectedItemInListvieW_(deptH_) = -1
            globalIndexOfPreviouslySelectedItemInLastListvieW_ = -1
            globalMyCIIndexOfPreviouslySelectedItemInLL_ = -1

            If clearSublistviewsBoolean_ = True Then
                ' Lists from previousdeptH_ + 1 up to Count - 1 are hidden and cleared; the group
                ' for deptH_ is made visible again just below.
                For iterator_ = previousdeptH_ + 1 To globalListviewArraY_.Count - 1
                    globalListviewArraY_.GroupBox(iterator_).Visible = False
                    globalIndexOfPreviouslySelectedItemInListvieW_(iterator_) = -1
                    globalListviewArraY_.Item(iterator_).Listview_.Clear()
                    globalListviewArraY_.Item(iterator_).ParentCommandName = ""
                    globalIndexOfCurrentlySelectedItemInListvieW_(iterator_) = -1
                Next
                ResizeLastListview()
            Else
                ' Levels 1 to 6: clearing starts GetMyCommandItemCollectionNavigatedDepth places
                ' after deptH_ and runs through Count. At index 7 the last list's group stays
                ' visible once navigation has reached the last list view, and since
                ' clearlastlistvieW_ then stays False no later group is hidden either, though all
                ' of them are still emptied.
                Dim positionOfFirstValidGroupBoX_ As Integer = GetMyCommandItemCollectionNavigatedDepth(globalCurrentMyCommandItemsBrancH_)
                Dim clearlastlistvieW_ As Boolean = True


                For iterator_ = deptH_ + positionOfFirstValidGroupBoX_ To (globalListviewArraY_.Count)
                    If iterator_ = 7 Then
                        If MyCommandItemCollectionNavigationHasReachedLastListview(globalCurrentMyCommandItemsBrancH_) = True Then
                            clearlastlistvieW_ = False
                        End If
                    End If
                    If clearlastlistvieW_ = True Then
                        globalListviewArraY_.GroupBox(iterator_).Visible = False
                    End If
                    globalListviewArraY_.Item(iterator_).Listview_.Clear()
                    globalListviewArraY_.Item(iterator_).ParentCommandName = ""
                    globalIndexOfCurrentlySelectedItemInListvieW_(iterator_) = -1
                    globalListviewArraY_.Item(iterator_).SupplementaryDataForItems = Nothing
                Next
                My.Forms.Form1.CommandBox.Text = ""
            End If

            If clearSublistviewsBoolean_ = False Then
                ' The branch is attached to list previousdeptH_ + 1 so the double-click functions
                ' below can resolve row Tags through SupplementaryDataForItems.
                globalListviewArraY_.Item(previousdeptH_ + 1).SupplementaryDataForItems = globalCurrentMyCommandItemsBrancH_
            End If
            globalListviewArraY_.GroupBox(deptH_).Visible = True
            If repopulateListviewBoolean_ = False Or clearSublistviewsBoolean_ = True Then

                PopulateListview(globalCurrentMyCommandItemsBrancH_, deptH_, clearSublistviewsBoolean_, True)

                globalListviewArraY_.Item(deptH_).ParentCommandName = globalCurrentMyCommandItemsBrancH_.ParentName
            End If

            currentlySelectedBuffer_ = False
            ' When the list was kept and its selected row already shows the branch's current item,
            ' selecting it again would raise no SelectedIndexChanged, so the handler is run
            ' directly further down instead.
            If repopulateListviewBoolean_ = True And globalListviewArraY_.Item(deptH_).Listview_.SelectedItems.Count > 0 Then
                If globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).ListviewIndex = globalListviewArraY_.Item(deptH_).Listview_.SelectedItems.Item(0).Index Then
                    currentlySelectedBuffer_ = True
                End If
            End If

            ' Needs a current item, at least one row and setCurrentlySelecteD_. PopulateListview
            ' sets CurrentlySelectedItemIndex to -1 when the current item gets no row, so after a
            ' rebuild the current item has a row to scroll to. EndUpdate runs first so
            ' EnsureVisible works on the drawn list.
            If globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex <> -1 And globalListviewArraY_.Item(deptH_).Listview_.Items.Count > 0 And setCurrentlySelecteD_ = True Then
                If clearAndPopulateSubsequentBuffer_ = True Then
                    globalListviewArraY_.Item(deptH_).Listview_.EndUpdate()
                    clearAndPopulateSubsequentBuffer_ = False
                End If
                globalListviewArraY_.Item(deptH_).Listview_.Items.Item(globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).ListviewIndex).EnsureVisible()
                If currentlySelectedBuffer_ = True Then
                    TriggerCommandsListviewSelectedIndexChanged(deptH_)
                Else
                    ' Otherwise a command list's row is selected, which runs that list's handler
                    ' and its work. For the last list view the flags set here ask for the item data
                    ' to be loaded, the last list view to be repopulated and the colours to be
                    ' refreshed; left set after a command list, they made the next rebuild fill the
                    ' last list view with a command list's branch.
                    globalIndexOfCurrentlySelectedItemInListvieW_(deptH_) = globalListviewArraY_.Item(deptH_).Listview_.Items.Item(globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).ListviewIndex).Index
                    If clearSublistviewsBoolean_ = False Then
                        globalListviewArraY_.Item(deptH_).Listview_.Items.Item(globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).ListviewIndex).Selected = True
                    Else
                    globalLoadItemDataFromTreeIntoControlS_ = True
                    globalRepopulateLastListvieW_ = True
                    globalProcessItemsColorS_ = True
                    End If
                End If
            End If
            If clearAndPopulateSubsequentBuffer_ = True Then
                globalListviewArraY_.Item(deptH_).Listview_.EndUpdate()
            End If

            ' The call-from flag is cleared before the depth-7 flags are raised;
            ' globalProcessItemsColorS_ and globalProcessAllItemExclusivitY_ ask other code to
            ' repaint colours and apply exclusivity afterwards.
            globalCallFromExposeAndPopulateNextListvieW_ = False
            If clearSublistviewsBoolean_ = True Then
                globalProcessItemsColorS_ = True
            End If
            If clearSublistviewsBoolean_ = True Then
                globalProcessAllItemExclusivitY_ = True
            End If
            globalExposingAndPopulatinG_ = False
        End If

        ' Quick tutor page 2 goes with the first level and page 3 with the last list view;
        ' DisplayQuickTutor shows each page only once.
        If deptH_ = 1 And My.Settings.QuickTutorEnabled = True Then
            DisplayQuickTutor(2)
        End If
        If deptH_ = 7 And My.Settings.QuickTutorEnabled = True Then
            DisplayQuickTutor(3)
        End If

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("ExposeAndPopulateNextListview", False)
        End If

    End Function

    ''' <summary>
    ''' Rebuilds list view listViewIndeX_ from myCommandItemS_, one row per item that is supported
    ''' on this OS and not disabled, and writes each item's row into ListviewIndex, -1 for items
    ''' left out. With processingLastlistvieW_ set, shared values and switch dependencies are
    ''' refreshed first and the last list's selected row is carried across the rebuild through the
    ''' item it showed. Rows carry the item's Index in a TagStruct Tag, the link every other
    ''' function here uses to get from a row back to its item.
    ''' </summary>
    Public Function PopulateListview(ByVal myCommandItemS_ As MyCommandItemCollection, ByVal listViewIndeX_ As Integer, ByVal processingLastlistvieW_ As Boolean, Optional ByVal processDependencY_ As Boolean = True) As Integer

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("PopulateListview", True)
        End If

        Dim iterator_ As Integer

        ' Row prefixes mark the input type: "<- " for a check box, "<-> " for text with check box
        ' and for a combo box; other types show the bare name.
        Dim prefixstringinput1_ As String = "<- "
        Dim processLRMCI_ As Boolean = False
        Dim prefixstringinput2_ As String = "<-> "
        Dim prefixstringcombo_ As String = "<-> "

        Dim currentlyselectedmcisindex_ As Integer = -1
        Dim BufferDependencyMCIIindex_ As Integer = -1

        globalPopulatingListvieW_ = True
        ' Before the rows are cleared, the selected row is turned into its item index so the
        ' selection can be found again after the rebuild, when its row number may differ.
        If globalListviewArraY_.Item(listViewIndeX_).Listview_.Items.Count > 0 And processingLastlistvieW_ = True Then
            If globalIndexOfCurrentlySelectedItemInListvieW_(MyListviewIndexes.LastCommandsListview) <> -1 Then
                currentlyselectedmcisindex_ = globalListviewArraY_.Item(listViewIndeX_).Listview_.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(MyListviewIndexes.LastCommandsListview)).Tag.MyCommandItemIndex
            End If
            If globalIndexOfCurrentlySelectedItemInListvieW_(MyListviewIndexes.LastCommandsListview) <> -1 Then
                BufferDependencyMCIIindex_ = globalListviewArraY_.Item(listViewIndeX_).Listview_.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(MyListviewIndexes.LastCommandsListview)).Tag.MyCommandItemIndex
            End If
        End If

        If processingLastlistvieW_ = True Then
            ' Shared-value items are refreshed through ProcessSharedItems and the results written
            ' back before rows are built; then dependencies are processed for all items (-1)
            ' unless the caller passes False.
            For iterator_ = 0 To myCommandItemS_.Count - 1
                If myCommandItemS_.Item(iterator_).SharedValuesGroupIndex > 0 Then
                    myCommandItemS_.Item(iterator_) = ProcessSharedItems(myCommandItemS_.Item(iterator_), False)
                End If
            Next
            If processDependencY_ = True Then
                ProcessSwitchDependencies(-1)
            End If
        End If


        ' ListView.Clear removes columns as well as rows; BeginUpdate after it holds redrawing
        ' until every row is added.
        globalListviewArraY_.Item(listViewIndeX_).Listview_.Clear()
        globalListviewArraY_.Item(listViewIndeX_).Listview_.BeginUpdate()

        If processingLastlistvieW_ = True Then
            globalIndexOfCurrentlySelectedItemInListvieW_(MyListviewIndexes.LastCommandsListview) = -1
        End If
        For iterator_ = 0 To (myCommandItemS_.Count - 1)

            Dim displaynamestringbuffer_ As String
            Dim listviewingrowsindex_ As Integer
            Dim listviewgridcurrow_ As ListViewItem
            Dim tagBufferVariable_ As TagStruct

            ' Items that fail the OS test or are disabled get no row: ListviewIndex becomes -1,
            ' they are unticked when UncheckWhenHidden is set, and if one was the branch's current
            ' item the branch loses its selection.
            If SupportedByThisOperatingSystem(myCommandItemS_.Item(iterator_).UnSupportedOSString) = True And myCommandItemS_.Item(iterator_).IsDisabled = False Then

                listviewgridcurrow_ = New ListViewItem
                displaynamestringbuffer_ = CapitalizeFirstLetterInString(myCommandItemS_.Item(iterator_).DisplayName)

                ' Three spaces per indentation level, so level 2 adds six spaces before the name;
                ' the input-type prefix goes in front of those.
                If myCommandItemS_.Item(iterator_).ListviewDisplaynameIndentation >= 1 Then
                    For listviewingrowsindex_ = 1 To myCommandItemS_.Item(iterator_).ListviewDisplaynameIndentation
                        displaynamestringbuffer_ = "   " + displaynamestringbuffer_
                    Next
                End If

                ' With Option Compare Text this matches Help in any letter case.
                If myCommandItemS_.Item(iterator_).DisplayName = "Help" Then
                    listviewgridcurrow_.BackColor = globalHelpItemBackgroundColoR_
                End If
                ' Double-click items are underlined only in command lists; the last list view
                ' keeps their normal font.
                If myCommandItemS_.Item(iterator_).ExecuteOnDBLClick = True And processingLastlistvieW_ = False Then
                    Dim dbfont_ As Font = New Font(FontFamily.GenericSansSerif, 8, FontStyle.Underline)
                    listviewgridcurrow_.Font = dbfont_
                End If
                If myCommandItemS_.Item(iterator_).IsGUITool = True Then
                    listviewgridcurrow_.BackColor = globalGUIToolBGColoR_
                End If
                ' The description is trimmed, ended with a full stop and stored back into the
                ' item, so later rebuilds find it already finished. Example: "copies files  "
                ' becomes "copies files.". The tooltip is the full name, a full stop and the
                ' description, or the description alone; items with neither get no tooltip.
                If Len(myCommandItemS_.Item(iterator_).FullName) > 0 Or Len(myCommandItemS_.Item(iterator_).Description) > 0 Then
                    If Len(myCommandItemS_.Item(iterator_).Description) > 0 Then
                        myCommandItemS_.Item(iterator_).Description = RTrim(myCommandItemS_.Item(iterator_).Description)
                        If GetChar(myCommandItemS_.Item(iterator_).Description, myCommandItemS_.Item(iterator_).Description.Length) <> "." Then
                            myCommandItemS_.Item(iterator_).Description = myCommandItemS_.Item(iterator_).Description + "."
                        End If
                    End If
                    If Len(myCommandItemS_.Item(iterator_).FullName) > 0 Then
                        listviewgridcurrow_.ToolTipText = CapitalizeFirstLetterInString(myCommandItemS_.Item(iterator_).FullName) & ". " & CapitalizeFirstLetterInString(myCommandItemS_.Item(iterator_).Description)
                    Else
                        listviewgridcurrow_.ToolTipText = CapitalizeFirstLetterInString(myCommandItemS_.Item(iterator_).Description)
                    End If
                End If

                ' The Tag links the row back to its item: other functions read
                ' Tag.MyCommandItemIndex to find it in the branch or in SupplementaryDataForItems.
                tagBufferVariable_.MyCommandItemIndex = myCommandItemS_.Item(iterator_).Index
                listviewgridcurrow_.Tag = tagBufferVariable_

                If myCommandItemS_.Item(iterator_).IsRequired = True Then
                    listviewgridcurrow_.Font = globalListviewItemBoldFonT_
                End If
                ' A row is ticked only when the item is both ticked and set, and ticking one also
                ' asks for the command string to be rebuilt. Other rows are unticked explicitly
                ' only in the last list view.
                If myCommandItemS_.Item(iterator_).IsCheckedInListview = True And ListviewItemIsSet(myCommandItemS_.Item(iterator_)) = True Then
                    listviewgridcurrow_.Checked = True
                    globalBuildCommandStrinG_ = True
                Else
                    If processingLastlistvieW_ = True Then
                        listviewgridcurrow_.Checked = False
                    End If
                End If

                If myCommandItemS_.Item(iterator_).InputControlType = InputControlTypeEnum.CheckBox Then
                    listviewgridcurrow_.Text = prefixstringinput1_ + displaynamestringbuffer_
                ElseIf myCommandItemS_.Item(iterator_).InputControlType = InputControlTypeEnum.TextAndCheckBox Then
                    listviewgridcurrow_.Text = prefixstringinput2_ + displaynamestringbuffer_
                ElseIf myCommandItemS_.Item(iterator_).InputControlType = InputControlTypeEnum.ComboBox Then
                    listviewgridcurrow_.Text = prefixstringcombo_ + displaynamestringbuffer_
                Else
                    listviewgridcurrow_.Text = displaynamestringbuffer_
                End If
                listviewgridcurrow_.ForeColor = globaldefaultItemForegroundColoR_

                ' Items.Add returns the new row, whose Index becomes the item's ListviewIndex.
                myCommandItemS_.Item(iterator_).ListviewIndex = globalListviewArraY_.Item(listViewIndeX_).Listview_.Items.Add(listviewgridcurrow_).Index
            Else
                myCommandItemS_.Item(iterator_).ListviewIndex = -1
                If myCommandItemS_.Item(iterator_).UncheckWhenHidden = True Then
                    myCommandItemS_.Item(iterator_).IsCheckedInListview = False
                End If

                If globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex = myCommandItemS_.Item(iterator_).Index Then
                    globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex = -1
                End If
            End If
        Next

        ' For command lists, row numbers are written back through the current branch by each row's
        ' Tag, giving ListviewIndex 0, 1, 2 and so on in display order; this lands on the right
        ' items only when myCommandItemS_ is that branch.
        If processingLastlistvieW_ = False Then
            Dim upcounter_ As Integer
            For upcounter_ = 0 To globalListviewArraY_.Item(listViewIndeX_).Listview_.Items.Count - 1
                Dim baseMyCommandItemIndex_ As Integer = globalListviewArraY_.Item(listViewIndeX_).Listview_.Items.Item(upcounter_).Tag.MyCommandItemIndex
                globalCurrentMyCommandItemsBrancH_.Item(baseMyCommandItemIndex_).ListviewIndex = upcounter_
            Next
        End If

        ' Evaluation mode with no executions left greys pro commands: in list 1 always, in deeper
        ' lists only while globalProCommandSetDeptH_ is 0 or below. The rows are found through
        ' ListviewIndex, so every pro command is expected to have a row.
        If globalEvaluationSwitcH_ = True And processingLastlistvieW_ = False Then
            If GetRemainingExecutions() = 0 Then
                If listViewIndeX_ > 1 Then
                    If globalProCommandSetDeptH_ <= 0 Then
                        For iterator_ = 0 To (myCommandItemS_.Count - 1)
                            If myCommandItemS_.Item(iterator_).IsProCommand = True Then
                                globalListviewArraY_.Item(listViewIndeX_).Listview_.Items.Item(myCommandItemS_.Item(iterator_).ListviewIndex).ForeColor = globalProCommandDisabledForegroundColoR_
                            End If
                        Next
                    End If
                Else
                    For iterator_ = 0 To (myCommandItemS_.Count - 1)
                        If myCommandItemS_.Item(iterator_).IsProCommand = True Then
                            globalListviewArraY_.Item(listViewIndeX_).Listview_.Items.Item(myCommandItemS_.Item(iterator_).ListviewIndex).ForeColor = globalProCommandDisabledForegroundColoR_
                        End If
                    Next

                End If
            End If
        End If

        globalListviewArraY_.Item(listViewIndeX_).Listview_.EndUpdate()

        ' The selected row is recovered from the saved item index; if that item has no row now,
        ' the stored selection becomes -1.
        If currentlyselectedmcisindex_ <> -1 Then
            globalIndexOfCurrentlySelectedItemInListvieW_(MyListviewIndexes.LastCommandsListview) = myCommandItemS_.Item(currentlyselectedmcisindex_).ListviewIndex
        End If

        If BufferDependencyMCIIindex_ <> -1 Then
            globalIndexOfCurrentlySelectedItemInListvieW_(MyListviewIndexes.LastCommandsListview) = myCommandItemS_.Item(BufferDependencyMCIIindex_).ListviewIndex
        End If

        globalPopulatingListvieW_ = False

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("PopulateListview", False)
        End If

    End Function




    ''' <summary>
    ''' Stretches the last list view's group from the right edge of the rightmost visible command
    ''' group to the right edge of ListviewsPanel, plus 1 pixel, and sizes the input controls to
    ''' match. Example: panel width 900 with group 3 ending at 540 gives left 540 and width 361.
    ''' Runs only for a created form in Normal window state, on the builder tab, with the first
    ''' group visible.
    ''' </summary>
    Public Function ResizeLastListview() As Integer

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("ResizeLastListview", True)
        End If

        If My.Forms.Form1.Created = True AndAlso (My.Forms.Form1.WindowState = FormWindowState.Normal And My.Forms.Form1.MainTabControl.SelectedIndex = 0 And globalListviewArraY_.GroupBox(1).Visible = True) Then
            Dim iterator_ As Integer
            ' Because GroupBox(1) must be visible to get here, the search stops at 1 at the latest
            ' and iterator_ keeps the level found.
            For iterator_ = 6 To 1 Step -1
                If globalListviewArraY_.GroupBox(iterator_).Visible = True Then
                    Dim WidtH_ As Integer = My.Forms.Form1.ListviewsPanel.Width - globalListviewArraY_.GroupBox(iterator_).Right
                    My.Forms.Form1.LastCommandsListViewGroupBox.Left = globalListviewArraY_.GroupBox(iterator_).Right
                    My.Forms.Form1.LastCommandsListViewGroupBox.Width = WidtH_ + 1
                    globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Width = My.Forms.Form1.LastCommandsListViewGroupBox.Width - globalControlsRightmargiN_
                    Exit For
                End If
            Next
            If iterator_ > 0 Then
                ' With three or fewer command lists showing the last group is wide, so the input
                ' groups get a fixed 400 pixels; from four lists on they follow the last group's
                ' width less globalControlsRightmargiN_.
                If iterator_ < 4 Then
                    Dim InputControlWidtH_ As Integer = 400
                    My.Forms.Form1.MultiInputTextGroupBox.Width = InputControlWidtH_
                    My.Forms.Form1.MultiInputText.Width = My.Forms.Form1.MultiInputTextGroupBox.Width - globalControlsRightmargiN_
                    My.Forms.Form1.InputCheckGroupBox.Width = InputControlWidtH_
                    My.Forms.Form1.ComboBox1GroupBox.Width = InputControlWidtH_
                    My.Forms.Form1.ComboBox1.Width = My.Forms.Form1.ComboBox1GroupBox.Width - globalControlsRightmargiN_
                    My.Forms.Form1.ComboBox1.DropDownWidth = My.Forms.Form1.ComboBox1.Width
                Else
                    My.Forms.Form1.MultiInputTextGroupBox.Width = My.Forms.Form1.LastCommandsListViewGroupBox.Width - globalControlsRightmargiN_
                    My.Forms.Form1.MultiInputText.Width = My.Forms.Form1.MultiInputTextGroupBox.Width - globalControlsRightmargiN_
                    My.Forms.Form1.InputCheckGroupBox.Width = My.Forms.Form1.LastCommandsListViewGroupBox.Width - globalControlsRightmargiN_
                    My.Forms.Form1.ComboBox1GroupBox.Width = My.Forms.Form1.LastCommandsListViewGroupBox.Width - globalControlsRightmargiN_
                    My.Forms.Form1.ComboBox1.Width = My.Forms.Form1.ComboBox1GroupBox.Width - globalControlsRightmargiN_
                    My.Forms.Form1.ComboBox1.DropDownWidth = My.Forms.Form1.ComboBox1.Width
                End If

                ' The browse button sits flush with the text box's right edge; ProcessBrowseButton
                ' then narrows the text box when the button is needed.
                My.Forms.Form1.BrowseButton.Left = My.Forms.Form1.MultiInputText.Right - My.Forms.Form1.BrowseButton.Width
            End If
        End If

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("ResizeLastListview", False)
        End If

    End Function

    ''' <summary>
    ''' Opens the browse dialog chosen by browseModE_ and puts the choice into MultiInputText: 1
    ''' open file(s), 2 save file, 3 folder, 5 network adapters and 20 user accounts through
    ''' MultiBrowseDialog. Modes 10 and 11 use the save dialog but return the path instead of
    ''' touching the text box, 10 without the overwrite prompt; every other mode returns Nothing.
    ''' Any filled result sets globalBuildCommandStrinG_, and every call ends by passing focus and
    ''' calling ProcessLastCommandsListView.
    ''' </summary>
    Public Function Browse(ByVal browseModE_ As Integer, Optional ByVal filteR_ As String = "", Optional ByVal fileOpenMultiSelecT_ As Boolean = True, Optional ByVal autoQuotE_ As Boolean = False, Optional ByVal alwaysQuotE_ As Boolean = False) As String

        Dim appendToExistingTexT_ As Boolean
        Dim separatoR_ As String = ""

        If My.Forms.MultiBrowseDialog.SpaceCheckBox.Checked = True Then
            separatoR_ = separatoR_ & " "
        End If

        Dim selectedItemsStrinG_ As String
        Dim selectedItemIndeX_ As Integer
        Dim computerNamE_ As String
        Dim selectedUsersStrinG_ As String
        Dim selectedUserIndeX_ As Integer

        If browseModE_ = 1 Then
            My.Forms.Form1.OpenFileDialog1.Filter = filteR_
            My.Forms.Form1.OpenFileDialog1.Multiselect = fileOpenMultiSelecT_
            My.Forms.Form1.OpenFileDialog1.ShowDialog()
            Try
                If My.Forms.Form1.OpenFileDialog1.FileNames.Length > 0 Then
                    Dim fileNamesBuffer_ As String = ""
                    Dim quoteBuffer_ As String = ""
                    For Each fileNamE_ As String In My.Forms.Form1.OpenFileDialog1.FileNames
                        ' Quoting applies only when several files were picked and the
                        ' AutoQuotePadding setting is on: autoQuotE_ quotes names containing a
                        ' space, and alwaysQuotE_, checked only when autoQuotE_ is False, quotes
                        ' every name. A single file is never quoted here. Example: with
                        ' autoQuotE_, C:\a b.txt and C:\c.txt give "C:\a b.txt" C:\c.txt.
                        If My.Forms.Form1.OpenFileDialog1.FileNames.Length > 1 Then
                            globalFileBrowsingMultiSelecT_ = True
                            If My.Settings.AutoQuotePadding = True Then
                                If autoQuotE_ = True Then
                                    If InStr(Trim(fileNamE_), " ", CompareMethod.Text) > 0 Then
                                        quoteBuffer_ = ChrW(34)
                                    End If
                                ElseIf alwaysQuotE_ = True Then
                                    quoteBuffer_ = ChrW(34)
                                End If
                            End If
                        End If
                        ' Each name is followed by a space, which Trim removes from the end; the
                        ' quote is reset for the next name.
                        fileNamesBuffer_ = fileNamesBuffer_ & quoteBuffer_ & fileNamE_ & quoteBuffer_ & " "
                        quoteBuffer_ = ""
                    Next
                    If Len(fileNamesBuffer_) > 0 Then
                        globalBuildCommandStrinG_ = True
                        ' Existing text is kept and the names are appended after one space.
                        If Len(My.Forms.Form1.MultiInputText.Text) > 0 Then
                            My.Forms.Form1.MultiInputText.Text &= " " & Trim(fileNamesBuffer_)
                        Else
                            My.Forms.Form1.MultiInputText.Text = Trim(fileNamesBuffer_)
                        End If
                    End If
                End If
            Catch ex As Exception
                MsgBox("Your selection is invalid. Please make a different selection", MsgBoxStyle.Exclamation, "Invalid Selection")
            End Try
            ' Reset returns the dialog to its defaults so this call's filter and multiselect
            ' choice do not carry into the next browse.
            My.Forms.Form1.OpenFileDialog1.Reset()
        ElseIf browseModE_ = 2 Or browseModE_ = 10 Or browseModE_ = 11 Then
            ' Mode 10 turns off the overwrite prompt, so an existing file can be chosen without a
            ' warning; the Reset after the dialog turns it back on.
            If browseModE_ = 10 Then
                My.Forms.Form1.SaveFileDialog1.OverwritePrompt = False
            End If
            My.Forms.Form1.SaveFileDialog1.Filter = filteR_
            My.Forms.Form1.SaveFileDialog1.ShowDialog()
            Try
                If My.Forms.Form1.SaveFileDialog1.FileName.Length > 0 Then
                    If browseModE_ = 10 Or browseModE_ = 11 Then
                        Browse = Trim(My.Forms.Form1.SaveFileDialog1.FileName)
                    Else
                        globalBuildCommandStrinG_ = True
                        My.Forms.Form1.MultiInputText.Text = My.Forms.Form1.SaveFileDialog1.FileName
                    End If
                End If
            Catch ex As Exception
                MsgBox("Your selection is invalid. Please make a different selection", MsgBoxStyle.Exclamation, "Invalid Selection")
            End Try
            My.Forms.Form1.SaveFileDialog1.Reset()
        ElseIf browseModE_ = 3 Then
            My.Forms.Form1.FolderBrowserDialog1.ShowDialog()
            Try
                If Len(My.Forms.Form1.FolderBrowserDialog1.SelectedPath) > 0 Then
                    globalBuildCommandStrinG_ = True
                    If Len(My.Forms.Form1.MultiInputText.Text) > 0 Then
                        My.Forms.Form1.MultiInputText.Text &= " " & My.Forms.Form1.FolderBrowserDialog1.SelectedPath
                    Else
                        My.Forms.Form1.MultiInputText.Text = My.Forms.Form1.FolderBrowserDialog1.SelectedPath
                    End If
                End If
            Catch ex As Exception
                MsgBox("Your selection is invalid. Please make a different selection", MsgBoxStyle.Exclamation, "Invalid Selection")
            End Try
            My.Forms.Form1.FolderBrowserDialog1.Reset()
        ElseIf browseModE_ = 5 Then
            ' The list is filled before the modal dialog opens; its settings are read only after
            ' it closes, and only an OK with at least one selected row changes the text box.
            ProcessMultiBrowseDialog(globalBrowseDialogTypE_.NicName)
            My.Forms.MultiBrowseDialog.ShowDialog()
            appendToExistingTexT_ = My.Forms.MultiBrowseDialog.AppendToExistingTextCheckBox.Checked
            ' Selected names are joined by the separator text plus a space when the space box is
            ' ticked. Example: separator "," with the space box ticked joins Ethernet and Wi-Fi as
            ' "Ethernet, Wi-Fi". The result replaces the text box content or, with the append box
            ' ticked, is added directly after it with nothing between.
            separatoR_ = My.Forms.MultiBrowseDialog.SeparatorTextBox.Text
            If My.Forms.MultiBrowseDialog.SpaceCheckBox.Checked = True Then
                separatoR_ = separatoR_ & " "
            End If
            If My.Forms.MultiBrowseDialog.ListView1.SelectedItems.Count > 0 And My.Forms.MultiBrowseDialog.DialogResult = DialogResult.OK Then
                selectedItemIndeX_ = 0
                selectedItemsStrinG_ = Nothing
                For selectedItemIndeX_ = 0 To My.Forms.MultiBrowseDialog.ListView1.SelectedItems.Count - 1
                    If selectedItemIndeX_ > 0 Then
                        selectedItemsStrinG_ = selectedItemsStrinG_ & separatoR_
                    End If
                    selectedItemsStrinG_ = selectedItemsStrinG_ & My.Forms.MultiBrowseDialog.ListView1.SelectedItems.Item(selectedItemIndeX_).Text
                Next
                globalBuildCommandStrinG_ = True
                If appendToExistingTexT_ = True Then
                    My.Forms.Form1.MultiInputText.Text &= selectedItemsStrinG_
                Else
                    My.Forms.Form1.MultiInputText.Text = selectedItemsStrinG_
                End If
            End If
        ElseIf browseModE_ = 20 Then
            ProcessMultiBrowseDialog(globalBrowseDialogTypE_.Users)
            ' The include-domain box is visible only while this dialog is open.
            My.Forms.MultiBrowseDialog.IncludeDomainCheckBox.Visible = True
            My.Forms.MultiBrowseDialog.ShowDialog()
            My.Forms.MultiBrowseDialog.IncludeDomainCheckBox.Visible = False
            appendToExistingTexT_ = My.Forms.MultiBrowseDialog.AppendToExistingTextCheckBox.Checked
            ' For user accounts the separator is the separator text alone; the space box is not
            ' read here.
            separatoR_ = My.Forms.MultiBrowseDialog.SeparatorTextBox.Text
            computerNamE_ = My.Computer.Name
            If My.Forms.MultiBrowseDialog.ListView1.SelectedItems.Count > 0 And My.Forms.MultiBrowseDialog.DialogResult = DialogResult.OK Then
                selectedUserIndeX_ = 0
                selectedUsersStrinG_ = Nothing
                For selectedUserIndeX_ = 0 To My.Forms.MultiBrowseDialog.ListView1.SelectedItems.Count - 1
                    If selectedUserIndeX_ > 0 Then
                        selectedUsersStrinG_ = selectedUsersStrinG_ & separatoR_
                    End If
                    If My.Forms.MultiBrowseDialog.IncludeDomainCheckBox.Checked = True Then
                        selectedUsersStrinG_ = selectedUsersStrinG_ & computerNamE_ & "\" & My.Forms.MultiBrowseDialog.ListView1.SelectedItems.Item(selectedUserIndeX_).Text
                    Else
                        selectedUsersStrinG_ = selectedUsersStrinG_ & My.Forms.MultiBrowseDialog.ListView1.SelectedItems.Item(selectedUserIndeX_).Text
                    End If
                Next
                globalBuildCommandStrinG_ = True
                If appendToExistingTexT_ = True Then
                    My.Forms.Form1.MultiInputText.Text &= selectedUsersStrinG_
                Else
                    My.Forms.Form1.MultiInputText.Text = selectedUsersStrinG_
                End If
            End If
        End If

        PassFocus()
        ProcessLastCommandsListView(False, False, False, False)
        globalFileBrowsingMultiSelecT_ = False

    End Function

    ''' <summary>
    ''' Fills MultiBrowseDialog's list for a mode: 5 lists network interfaces and 20 lists user
    ''' accounts from WMI; any other value leaves the list empty. ListView.Clear drops old rows and
    ''' columns, so rows are added from 0 and row n can be addressed by the loop counter. Both modes
    ''' hide the object search panel and set the dialog height to 259.
    ''' </summary>
    Public Function ProcessMultiBrowseDialog(ByVal modE_ As Integer) As Integer

        Dim iterator_ As Integer = 0

        My.Forms.MultiBrowseDialog.ListView1.Clear()

        Dim networkInterfaceS_() As NetworkInterface
        Dim ipAddresseS_ As String
        Dim addressIndeX_ As Integer
        Dim userDomainNamE_ As String
        Dim isDomainMembeR_ As Boolean
        Dim userAccounT_ As ManagementObject
        Dim userAccountS_ As ManagementObjectCollection
        Dim objectTypE_ As String
        Dim searcheR_ As ManagementObjectSearcher

        Select Case modE_
            Case 5
                My.Forms.MultiBrowseDialog.ObjectSearchTableLayoutPanel.Visible = False
                My.Forms.MultiBrowseDialog.Height = 259
                networkInterfaceS_ = NetworkInterface.GetAllNetworkInterfaces()
                If networkInterfaceS_.GetLength(0) > 0 Then
                    My.Forms.MultiBrowseDialog.Text = "Select the required network adapter(s)"
                    My.Forms.MultiBrowseDialog.ListView1.Columns.Add("Name", 170)
                    My.Forms.MultiBrowseDialog.ListView1.Columns.Add("Type", 70)
                    My.Forms.MultiBrowseDialog.ListView1.Columns.Add("Description", 250)
                    My.Forms.MultiBrowseDialog.ListView1.Columns.Add("IP Address(s)", 150)
                    My.Forms.MultiBrowseDialog.ListView1.Columns.Add("Status", 50)
                    My.Forms.MultiBrowseDialog.ListView1.Columns.Add("LoopbackIndex", 100)
                    For iterator_ = 0 To networkInterfaceS_.GetLength(0) - 1
                        My.Forms.MultiBrowseDialog.ListView1.Items.Add(networkInterfaceS_(iterator_).Name)
                        My.Forms.MultiBrowseDialog.ListView1.Items.Item(iterator_).SubItems.Add(networkInterfaceS_(iterator_).NetworkInterfaceType.ToString)
                        My.Forms.MultiBrowseDialog.ListView1.Items.Item(iterator_).SubItems.Add(networkInterfaceS_(iterator_).Description)
                        ipAddresseS_ = ""
                        ' Addresses are joined with ", "; an interface without unicast addresses
                        ' gets a single space so the later columns still line up.
                        If networkInterfaceS_(iterator_).GetIPProperties().UnicastAddresses.Count > 0 Then
                            For addressIndeX_ = 0 To networkInterfaceS_(iterator_).GetIPProperties().UnicastAddresses.Count - 1
                                If addressIndeX_ > 0 Then
                                    ipAddresseS_ = ipAddresseS_ & ", "
                                End If
                                ipAddresseS_ = ipAddresseS_ & networkInterfaceS_(iterator_).GetIPProperties().UnicastAddresses.Item(addressIndeX_).Address.ToString
                            Next
                            My.Forms.MultiBrowseDialog.ListView1.Items.Item(iterator_).SubItems.Add(ipAddresseS_)
                        Else
                            My.Forms.MultiBrowseDialog.ListView1.Items.Item(iterator_).SubItems.Add(" ")
                        End If
                        My.Forms.MultiBrowseDialog.ListView1.Items.Item(iterator_).SubItems.Add(networkInterfaceS_(iterator_).OperationalStatus.ToString)
                        ' LoopbackInterfaceIndex is a static property, so every row shows the same
                        ' value.
                        My.Forms.MultiBrowseDialog.ListView1.Items.Item(iterator_).SubItems.Add(NetworkInterface.LoopbackInterfaceIndex.ToString)
                    Next
                Else
                    My.Forms.MultiBrowseDialog.Text = "No network adapter could be found on this computer"
                End If
            Case 20
                userDomainNamE_ = Environment.UserDomainName
                objectTypE_ = Trim(My.Forms.MultiBrowseDialog.ObjectTypeTextBox.Text)
                If userDomainNamE_ <> My.Computer.Name Then
                    isDomainMembeR_ = True
                Else
                    isDomainMembeR_ = False
                End If
                My.Forms.MultiBrowseDialog.Height = 259
                My.Forms.MultiBrowseDialog.Text = "Select the required user account(s)"
                My.Forms.MultiBrowseDialog.ObjectSearchTableLayoutPanel.Visible = False
                iterator_ = 0
                My.Forms.MultiBrowseDialog.ListView1.Columns.Add("User Name", 120)
                My.Forms.MultiBrowseDialog.ListView1.Columns.Add("Domain", 80)
                My.Forms.MultiBrowseDialog.ListView1.Columns.Add("Description", 300)
                My.Forms.MultiBrowseDialog.ListView1.Columns.Add("Disabled", 70)
                ' Win32_UserAccount is queried with no filter; each returned object fills one row
                ' with its Name, Domain, Description and Disabled values, and iterator_ counts
                ' rows since For Each has no index.
                searcheR_ = New ManagementObjectSearcher("SELECT * FROM Win32_UserAccount")
                userAccountS_ = searcheR_.Get()
                For Each userAccounT_ In userAccountS_
                    My.Forms.MultiBrowseDialog.ListView1.Items.Add(userAccounT_("Name").ToString)
                    My.Forms.MultiBrowseDialog.ListView1.Items.Item(iterator_).SubItems.Add(userAccounT_("Domain").ToString)
                    My.Forms.MultiBrowseDialog.ListView1.Items.Item(iterator_).SubItems.Add(userAccounT_("Description").ToString)
                    My.Forms.MultiBrowseDialog.ListView1.Items.Item(iterator_).SubItems.Add(userAccounT_("Disabled").ToString)
                    iterator_ = iterator_ + 1
                Next
        End Select

    End Function

    ''' <summary>
    ''' Hides the input controls when hidE_ is set and empties them. The command box, and the command
    ''' line it hands on, are emptied only when clearCommandBox_ is set.
    ''' </summary>
    Public Function ClearAndHideInputControls(Optional ByVal hidE_ As Boolean = True, Optional ByVal clearCommandBox_ As Boolean = True) As Integer

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("ClearAndHideInputControls", True)
        End If

        ' Autocomplete is captured first, while the text box still holds the value.
        CaptureAutocomplete()

        If hidE_ = True Then
            My.Forms.Form1.MultiInputTextGroupBox.Visible = False
            My.Forms.Form1.ComboBox1GroupBox.Visible = False
            My.Forms.Form1.InputCheckGroupBox.Visible = False
        End If

        ' The last list view regains its default height even when the controls stay visible.
        globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Height = globalLastCommandsListviewDefaultHeighT_
        ' The flags are cleared while text and check box are emptied, so their handlers treat
        ' these changes as made by code; the text flag is set again only at the end.
        globalMultiInputTextModifiedByUseR_ = False
        My.Forms.Form1.MultiInputText.Text = ""
        My.Forms.Form1.AutocompleteListBox.Visible = False
        My.Forms.Form1.BackForwardNavigationListBox.Visible = False
        globalCallFromClearAndHideInputControlS_ = True
        My.Forms.Form1.InputCheckBox.Checked = False
        globalCallFromClearAndHideInputControlS_ = False

        If clearCommandBox_ = True Then
            My.Forms.Form1.CommandBox.Text = ""
            globalInternalFinalCommandStrinG_ = ""
        End If

        ' The combo list is emptied every time; ProcessInputControlsVisibilityAndLoadData refills
        ' it when a combo item is next selected.
        My.Forms.Form1.ComboBox1.Items.Clear()
        globalMultiInputTextModifiedByUseR_ = True

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("ClearAndHideInputControls", False)
        End If

    End Function

    ''' <summary>
    ''' When a command list's selected row is a double-click item, the command is rebuilt by calling
    ''' ProcessLastCommandsListView twice, each time with globalBuildCommandStrinG_ set. Skipped
    ''' while navigation history is being replayed, and when the list has no branch data or no
    ''' selection.
    ''' </summary>
    Public Function ProcessNavigationToExecuteOnDblClickItem(ByVal listVieW_ As Integer) As Integer

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("ProcessNavigationToExecuteOnDblClickItem", True)
        End If

        If globalProcessingNavigationHistorY_ = False Then
            If globalListviewArraY_.Item(listVieW_).SupplementaryDataForItems.Count > 0 And globalIndexOfCurrentlySelectedItemInListvieW_(listVieW_) <> -1 Then
                ' From row to item: the row's Tag index is looked up in the list's
                ' SupplementaryDataForItems.
                Dim myCommandItemBuffeR_ As MyCommandItem = globalListviewArraY_.Item(listVieW_).SupplementaryDataForItems.Item(CInt(globalListviewArraY_.Item(listVieW_).Listview_.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(listVieW_)).Tag.MyCommandItemIndex))
                If myCommandItemBuffeR_.ExecuteOnDBLClick = True Then
                    globalBuildCommandStrinG_ = True
                    ProcessLastCommandsListView(False, False, False, False)
                    globalBuildCommandStrinG_ = True
                    ProcessLastCommandsListView(False, False, False, False)
                End If
            End If
        End If

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("ProcessNavigationToExecuteOnDblClickItem", False)
        End If

    End Function

    ''' <summary>
    ''' Same test for a double-click item, but it rebuilds once and only while focus is in the last
    ''' list view or one of its input controls and the last list has a current item.
    ''' </summary>
    Public Function ProcessFwdNavigationFromExecuteOnDblClickItem(ByVal listVieW_ As Integer) As Integer

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("ProcessFwdNavigationFromExecuteOnDblClickItem", True)
        End If

        If globalListviewArraY_.Item(listVieW_).SupplementaryDataForItems.Count > 0 And globalIndexOfCurrentlySelectedItemInListvieW_(listVieW_) <> -1 Then
            If globalListviewArraY_.Item(listVieW_).SupplementaryDataForItems.Item(CInt(globalListviewArraY_.Item(listVieW_).Listview_.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(listVieW_)).Tag.MyCommandItemIndex)).ExecuteOnDBLClick = True Then
                If (globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Focused = True Or My.Forms.Form1.MultiInputText.Focused = True Or My.Forms.Form1.InputCheckBox.Focused = True Or My.Forms.Form1.ComboBox1.Focused = True) And globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).SupplementaryDataForItems.CurrentlySelectedItemIndex <> -1 Then
                    globalBuildCommandStrinG_ = True
                    ProcessLastCommandsListView(False, False, False, False)
                End If
            End If
        End If

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("ProcessFwdNavigationFromExecuteOnDblClickItem", False)
        End If

    End Function

    ''' <summary>
    ''' Runs a command on double-click of a row whose item has ExecuteOnDBLClick, choosing what to
    ''' run from the item's place in the tree: its own switch when it stands alone or shares the
    ''' syntax position of all its parents, otherwise a string from BuildCommandString. Built
    ''' strings reach from level 1 to 7 when the item's children are in the last list view, or to
    ''' the next list when they are in the next command list, and are recorded with
    ''' CaptureExecutionHistory at that level. Each path clears globalFalseReturnPresS_ before
    ''' ExecuteCMD.
    ''' </summary>
    Public Function ProcessCommandListviewDoubleClick(ByVal listvieW_ As Integer) As Integer

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("ProcessCommandListviewDoubleClick", True)
        End If

        If globalIndexOfCurrentlySelectedItemInListvieW_(listvieW_) <> -1 Then
            Dim myCommandItemBuffeR_ As MyCommandItem
            Dim myCommandItemsBuffeR_ As MyCommandItemCollection
            Dim selectedListviewIndeX_ As Integer = globalIndexOfCurrentlySelectedItemInListvieW_(listvieW_)
            ' The tree level is fetched afresh for this list index rather than taken from the
            ' current branch.
            myCommandItemsBuffeR_ = GetMyCommandsTreeLevel(listvieW_)
            myCommandItemBuffeR_ = myCommandItemsBuffeR_.Item(CInt(globalListviewArraY_.Item(listvieW_).Listview_.Items.Item(selectedListviewIndeX_).Tag.MyCommandItemIndex))
            If myCommandItemBuffeR_.ExecuteOnDBLClick = True Then
                ' Item with parents and no children: run the switch by itself if it shares its
                ' parents' syntax position; otherwise set globalExecutE_ and let
                ' ProcessLastCommandsListView build and run the command.
                If CommandListviewItemHasParent(listvieW_) = True And CommandListviewItemHasChild(listvieW_) = False Then
                    If CommandListviewItemHasSameSyntaxPositionWithAllParents(listvieW_) = True Then
                        globalFalseReturnPresS_ = False
                        ExecuteCMD(myCommandItemBuffeR_.Switch, False, True, False, OverwriteModeEnum.Default, "", True, False, True)
                    Else
                        globalExecutE_ = True
                        ProcessLastCommandsListView(False, False, False, False)
                    End If
                ElseIf CommandListviewItemHasParent(listvieW_) = False And CommandListviewItemHasChild(listvieW_) = True Then
                    If CommandListviewItemHasChildInLastCommandsListView(listvieW_) = True Then
                        Dim commandStrinG_ As String = BuildCommandString(1, 7)
                        globalFalseReturnPresS_ = False
                        ExecuteCMD(commandStrinG_, False, False, False, OverwriteModeEnum.Default, "", True, False, True)
                        CaptureExecutionHistory(commandStrinG_, 7)
                    ElseIf CommandListviewItemHasChildInSubsequentCommandsListview(listvieW_) = True Then
                        Dim commandStrinG_ As String = BuildCommandString(1, listvieW_ + 1)
                        globalFalseReturnPresS_ = False
                        ExecuteCMD(commandStrinG_, False, False, False, OverwriteModeEnum.Default, "", True, False, True)
                        CaptureExecutionHistory(commandStrinG_, listvieW_ + 1)
                    End If
                ElseIf CommandListviewItemHasParent(listvieW_) = True And CommandListviewItemHasChild(listvieW_) = True Then
                    If CommandListviewItemHasSameSyntaxPositionWithAllParents(listvieW_) = True Then
                        If CommandListviewItemHasChildInLastCommandsListView(listvieW_) = True Then
                            globalFalseReturnPresS_ = False
                            ExecuteCMD(myCommandItemBuffeR_.Switch, False, False, False, OverwriteModeEnum.Default, "", True, False, True)
                            CaptureExecutionHistory(myCommandItemBuffeR_.Switch, 7)
                        ElseIf CommandListviewItemHasChildInSubsequentCommandsListview(listvieW_) = True Then
                            globalFalseReturnPresS_ = False
                            ExecuteCMD(myCommandItemBuffeR_.Switch, False, False, False, OverwriteModeEnum.Default, "", True, False, True)
                            CaptureExecutionHistory(myCommandItemBuffeR_.Switch, listvieW_ + 1)
                        End If
                    ElseIf CommandListviewItemHasChildInLastCommandsListView(listvieW_) = True Then
                        Dim commandStrinG_ As String = BuildCommandString(1, 7)
                        globalFalseReturnPresS_ = False
                        ExecuteCMD(commandStrinG_, False, False, False, OverwriteModeEnum.Default, "", True, False, True)
                        CaptureExecutionHistory(commandStrinG_, 7)
                    ElseIf CommandListviewItemHasChildInSubsequentCommandsListview(listvieW_) = True Then
                        Dim commandStrinG_ As String = BuildCommandString(1, listvieW_ + 1)
                        globalFalseReturnPresS_ = False
                        ExecuteCMD(commandStrinG_, False, False, False, OverwriteModeEnum.Default, "", True, False, True)
                        CaptureExecutionHistory(commandStrinG_, listvieW_ + 1)
                    End If
                ElseIf CommandListviewItemHasParent(listvieW_) = False And CommandListviewItemHasChild(listvieW_) = False Then
                    globalFalseReturnPresS_ = False
                    ExecuteCMD(myCommandItemBuffeR_.Switch, False, True, False, OverwriteModeEnum.Default, "", True, False, True)
                End If
            End If
        End If

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("ProcessCommandListviewDoubleClick", False)
        End If

    End Function

    ''' <summary>
    ''' On tab into a list: select row 0 if nothing is selected, or focus the row already selected.
    ''' Row 0 must exist, since Items.Item(0) throws on an empty list. Only for the last list view
    ''' (7) does focus move on to its input controls.
    ''' </summary>
    Public Function SelectFirstListviewItemOnTab(ByVal currentListvieW_ As Integer) As Integer

        If globalListviewArraY_.Item(currentListvieW_).Listview_.SelectedItems.Count = 0 Then
            globalLastCommandsListviewItemSelectedByUseR_ = False
            globalListviewArraY_.Item(currentListvieW_).Listview_.Items.Item(0).Selected = True
            globalLastCommandsListviewItemSelectedByUseR_ = True
            If currentListvieW_ = 7 Then
                PassFocus()
            End If
        Else
            globalListviewArraY_.Item(currentListvieW_).Listview_.SelectedItems.Item(0).Focused = True
        End If

    End Function

    ''' <summary>
    ''' Refreshes the Reset All button and then the navigation history controls.
    ''' </summary>
    Public Function ProcessMainToolbarButtonState() As Integer

        ProcessResetAllButtonEnabledState()

        UpdateNavigationtionHistoryControls()

    End Function

    ''' <summary>
    ''' Reset All is enabled only on the builder tab, with the last list's group visible and at
    ''' least one item in the current branch set or ticked; the scan stops at the first such item.
    ''' </summary>
    Public Function ProcessResetAllButtonEnabledState() As Boolean

        If My.Forms.Form1.MainTabControl.SelectedIndex = 0 Then
            Dim iterator_ As Integer
            Dim itemischecked_ As Boolean = False
            If globalCurrentMyCommandItemsBrancH_.Count > 0 Then
                For iterator_ = 0 To globalCurrentMyCommandItemsBrancH_.Count - 1
                    If ListviewItemIsSet(globalCurrentMyCommandItemsBrancH_.Item(iterator_)) = True Or globalCurrentMyCommandItemsBrancH_.Item(iterator_).IsCheckedInListview = True Then
                        itemischecked_ = True
                        Exit For
                    End If
                Next
            End If
            If My.Forms.Form1.LastCommandsListViewGroupBox.Visible = True And itemischecked_ = True Then
                My.Forms.Form1.ResetAllButton.Enabled = True
            Else
                My.Forms.Form1.ResetAllButton.Enabled = False
            End If
        Else
            My.Forms.Form1.ResetAllButton.Enabled = False
        End If

    End Function

    ''' <summary>
    ''' Cut and copy need the text box focused, visible and non-empty; paste needs it focused and
    ''' visible with text on the clipboard; Clear needs only non-empty text. Nothing is changed
    ''' while the form is disposing, and in evaluation mode ProcessEvaluationLimitations runs
    ''' afterwards.
    ''' </summary>
    Public Function ProcessCutCopyPasteStates() As Integer

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("ProcessCutCopyPasteStates", True)
        End If

        If My.Forms.Form1.Disposing = False Then
            If My.Forms.Form1.MultiInputText.Focused = True And My.Forms.Form1.MultiInputText.Text.Length > 0 And My.Forms.Form1.MultiInputText.Visible = True Then
                My.Forms.Form1.CopyToolStripButton.Enabled = True
                My.Forms.Form1.CopyMenuItem.Enabled = True
                My.Forms.Form1.CopyToolStripMenuItem.Enabled = True
                My.Forms.Form1.CutToolStripButton.Enabled = True
                My.Forms.Form1.CutMenuItem.Enabled = True
                My.Forms.Form1.CutToolStripMenuItem.Enabled = True
            Else
                My.Forms.Form1.CopyToolStripButton.Enabled = False
                My.Forms.Form1.CutToolStripButton.Enabled = False
                My.Forms.Form1.CopyMenuItem.Enabled = False
                My.Forms.Form1.CutMenuItem.Enabled = False
                My.Forms.Form1.CopyToolStripMenuItem.Enabled = False
                My.Forms.Form1.CutToolStripMenuItem.Enabled = False
            End If
            If Clipboard.ContainsData(DataFormats.Text) = True And My.Forms.Form1.MultiInputText.Focused = True And My.Forms.Form1.MultiInputText.Visible = True Then
                My.Forms.Form1.PasteToolStripButton.Enabled = True
                My.Forms.Form1.PasteMenuItem.Enabled = True
                My.Forms.Form1.PasteToolStripMenuItem.Enabled = True
            Else
                My.Forms.Form1.PasteToolStripButton.Enabled = False
                My.Forms.Form1.PasteMenuItem.Enabled = False
                My.Forms.Form1.PasteToolStripMenuItem.Enabled = False
            End If
            If My.Forms.Form1.MultiInputText.Text.Length > 0 Then
                My.Forms.Form1.ClearToolStripMenuItem.Enabled = True
            Else
                My.Forms.Form1.ClearToolStripMenuItem.Enabled = False
            End If
        End If

        If globalEvaluationSwitcH_ = True Then
            ProcessEvaluationLimitations()
        End If

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("ProcessCutCopyPasteStates", False)
        End If

    End Function

    ''' <summary>
    ''' The status bar labels mirror the Caps Lock and Num Lock states and are emptied when a lock
    ''' is off.
    ''' </summary>
    Public Function SetSpecialKeysStatus() As Integer

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("SetSpecialKeysStatus", True)
        End If

        If My.Computer.Keyboard.CapsLock = True Then
            My.Forms.Form1.CapslockStatusLabel.Text = "Caps"
        Else
            My.Forms.Form1.CapslockStatusLabel.Text = ""
        End If

        If My.Computer.Keyboard.NumLock = True Then
            My.Forms.Form1.NumlockToolStripStatusLabel.Text = "Num"
        Else
            My.Forms.Form1.NumlockToolStripStatusLabel.Text = ""
        End If

        If globalExecutionTracingEnableD_ = True Then
            ProcessExecutionTracing("SetSpecialKeysStatus", False)
        End If

    End Function

    ''' <summary>
    ''' Sets the category button to the level-0 name of the current tree, as
    ''' ExposeAndPopulateNextListview does at depth 1.
    ''' </summary>
    Public Function SetCommandCategoryToolstripName() As Integer

        My.Forms.Form1.CommnadCategoryToolStripDropDownButton.Text = GetMyCommandTreeName(globalCurrentMyListviewTreeIndeX_, 0)

    End Function

    ''' <summary>
    ''' Hides the back/forward list, as ExposeAndPopulateNextListview and ClearAndHideInputControls
    ''' also do.
    ''' </summary>
    Public Function ProcessMouseEnterEvents() As Integer

        My.Forms.Form1.BackForwardNavigationListBox.Visible = False

    End Function

    ''' <summary>
    ''' Rebuilds the favourites list from My.Settings.Favourites for the category on the category
    ''' button, "All Categories" showing every entry. Each stored string is read field by field with
    ''' GetObjectFromString. Column widths the user chose survive rebuilds through static variables.
    ''' With no entries, or none in the category, the list switches to List view with one message
    ''' row. The favourites toolbar is disabled during the rebuild and button states are refreshed
    ''' at the end.
    ''' </summary>
    Public Function ProcessAndDisplayFavourites() As Integer

        My.Forms.Form1.FavouritesToolStrip.Enabled = False

        Const ExecutionsColumnWidTH_ As Short = 70
        Const DescriptionColumnWidTH_ As Integer = 300
        Const CategoryColumnWidTH_ As Integer = 160
        Const SyntaxColumnWidTH_ As Integer = 300

        Dim favouritesListview_ As ListView = My.Forms.Form1.FavouritesListView

        Dim favouritesListviewRow_ As New ListViewItem

        ' Static widths start from the constants; from the second call on they are read from the
        ' current columns before Clear removes them, provided the list is in Details view. The
        ' Boolean starting True only skips that read on the first call.
        Static ExecutionsCoumnwidtH_ As Integer = ExecutionsColumnWidTH_
        Static DescriptionCoumnwidtH_ As Integer = DescriptionColumnWidTH_
        Static CategoryCoumnwidtH_ As Integer = CategoryColumnWidTH_
        Static SyntaxCoumnwidtH_ As Integer = SyntaxColumnWidTH_
        Static listViewColumnWidthSetByUserBooleaN As Boolean = True

        If listViewColumnWidthSetByUserBooleaN = False Then
            If favouritesListview_.View = View.Details Then
                ExecutionsCoumnwidtH_ = favouritesListview_.Columns.Item(0).Width
                DescriptionCoumnwidtH_ = favouritesListview_.Columns.Item(1).Width
                CategoryCoumnwidtH_ = favouritesListview_.Columns.Item(2).Width
                SyntaxCoumnwidtH_ = favouritesListview_.Columns.Item(3).Width
            End If
        Else
            listViewColumnWidthSetByUserBooleaN = False
        End If

        favouritesListview_.Sorting = SortOrder.None
        favouritesListview_.Clear()

        If My.Settings.Favourites.Count > 0 Then
            ' A zero-width sorter column is added first and Sorting set to Descending, so rows are
            ' inserted in descending order of their Text, the Rank string; sorting is then
            ' switched off and the sorter column removed.
            favouritesListview_.Columns.Add("ExecutionsSorter", 0)
            favouritesListview_.Columns.Add("Executions", ExecutionsCoumnwidtH_)
            favouritesListview_.Columns.Add("Description", DescriptionCoumnwidtH_)
            favouritesListview_.Columns.Add("Category", CategoryCoumnwidtH_)
            favouritesListview_.Columns.Add("Syntax", SyntaxCoumnwidtH_)

            favouritesListview_.Sorting = SortOrder.Descending
            favouritesListview_.View = View.Details

            Dim favouritestringbu_ As String
            For Each favouritestringbu_ In My.Settings.Favourites
                ' With Option Compare Text the category match ignores letter case.
                If GetObjectFromString("Category", favouritestringbu_) = My.Forms.Form1.FavouritesCategoryToolStripDropDownButton.Text Or My.Forms.Form1.FavouritesCategoryToolStripDropDownButton.Text = "All Categories" Then
                    favouritesListviewRow_ = New ListViewItem
                    favouritesListviewRow_.Text = GetObjectFromString("Rank", favouritestringbu_)
                    ' The Executions column shows Rank through CInt, which throws when Rank is not
                    ' numeric.
                    favouritesListviewRow_.SubItems.Add(CInt(GetObjectFromString("Rank", favouritestringbu_)).ToString)
                    favouritesListviewRow_.SubItems.Add(GetObjectFromString("Description", favouritestringbu_))
                    favouritesListviewRow_.SubItems.Add(GetObjectFromString("Category", favouritestringbu_))
                    favouritesListviewRow_.SubItems.Add(GetObjectFromString("Syntax", favouritestringbu_))
                    ' The Tag keeps the entry's UUID field.
                    favouritesListviewRow_.Tag = GetObjectFromString("UUID", favouritestringbu_)
                    favouritesListview_.Items.Add(favouritesListviewRow_)
                End If
            Next

            favouritesListview_.Sorting = SortOrder.None
            favouritesListview_.Columns.Remove(favouritesListview_.Columns.Item(0))

            ' Runs before any message row is added, so with no matching entries the count is 0 and
            ' the clear button is disabled. The branch with no favourites at all does not call it.
            ProcessClearFavouritesToolStripButtonEnabledState()

            ' No row matched the category: a single message row is shown in List view, where
            ' ProcessFavouritesToolStripButtonsEnabledState disables execute, edit and delete.
            If favouritesListview_.Items.Count = 0 Then
                favouritesListview_.Clear()
                favouritesListview_.View = View.List
                favouritesListview_.Columns.Add("", 800)
                favouritesListviewRow_ = New ListViewItem
                If My.Forms.Form1.FavouritesCategoryToolStripDropDownButton.Text = "All Categories" Then
                    favouritesListviewRow_.Text = "No Favourite Command has been Added. Click Add to add a Favourite Command."
                Else
                    favouritesListviewRow_.Text = "No Favourite Commands Have Been Added Under the " + My.Forms.Form1.FavouritesCategoryToolStripDropDownButton.Text + " Category. Click Add to add a Favourite Command."
                End If
                favouritesListview_.Items.Add(favouritesListviewRow_)
            End If
        Else
            favouritesListview_.Sorting = SortOrder.None
            favouritesListviewRow_ = New ListViewItem
            favouritesListview_.View = View.List
            favouritesListview_.Columns.Add("", 800)
            favouritesListviewRow_.Text = "No Favourite Command has been Added. Click Add to add a Favourite Command."
            favouritesListview_.Items.Add(favouritesListviewRow_)
        End If

        ProcessFavouritesToolStripButtonsEnabledState()

        My.Forms.Form1.FavouritesToolStrip.Enabled = True

    End Function

    Public Function ProcessClearFavouritesToolStripButtonEnabledState() As Integer

        If My.Forms.Form1.FavouritesListView.Items.Count > 0 Then
            My.Forms.Form1.ClearFavouritesToolStripButton.Enabled = True
        Else
            My.Forms.Form1.ClearFavouritesToolStripButton.Enabled = False
        End If

    End Function

    ''' <summary>
    ''' Execute, edit and delete need Details view, which the message row never uses, and exactly
    ''' one selected row; with several rows selected only delete stays enabled; otherwise all three
    ''' are off.
    ''' </summary>
    Public Function ProcessFavouritesToolStripButtonsEnabledState() As Integer

        If My.Forms.Form1.FavouritesListView.View = View.Details And My.Forms.Form1.FavouritesListView.SelectedItems.Count = 1 And My.Forms.Form1.FavouritesListView.Items.Count > 0 Then
            My.Forms.Form1.ExecuteFavouriteToolStripButton.Enabled = True
            My.Forms.Form1.EditFavouriteToolStripButton.Enabled = True
            My.Forms.Form1.DeleteFavouriteToolStripButton.Enabled = True
            My.Forms.Form1.DeleteFavouriteToolStripButton.Enabled = True
        ElseIf My.Forms.Form1.FavouritesListView.View = View.Details And My.Forms.Form1.FavouritesListView.SelectedItems.Count > 1 And My.Forms.Form1.FavouritesListView.Items.Count > 0 Then
            My.Forms.Form1.ExecuteFavouriteToolStripButton.Enabled = False
            My.Forms.Form1.EditFavouriteToolStripButton.Enabled = False
            My.Forms.Form1.DeleteFavouriteToolStripButton.Enabled = False
            My.Forms.Form1.DeleteFavouriteToolStripButton.Enabled = True
        Else
            My.Forms.Form1.ExecuteFavouriteToolStripButton.Enabled = False
            My.Forms.Form1.EditFavouriteToolStripButton.Enabled = False
            My.Forms.Form1.DeleteFavouriteToolStripButton.Enabled = False
        End If

    End Function

    ''' <summary>
    ''' Shows quick tutor page n (QuickTutor\n.htm beside the program) in QuickTutorDialog, once
    ''' per run: the callers ask again on every list and command box change, and each new Show
    ''' would take the keyboard from the input box. The callers show it only while
    ''' My.Settings.QuickTutorEnabled is True.
    ''' </summary>
    Public Sub DisplayQuickTutor(ByVal pagE_ As Integer)
        ' Static, so the shown pages are remembered for the life of the process. A page is
        ' recorded before Navigate, so if showing it fails it is not tried again on the next
        ' request.
        Static shownPageS_ As New List(Of Integer)
        If shownPageS_.Contains(pagE_) Then Return
        shownPageS_.Add(pagE_)
        QuickTutorDialog.QTWebBrowser.Navigate(IO.Path.Combine(My.Application.Info.DirectoryPath, "QuickTutor", pagE_ & ".htm"))
        QuickTutorDialog.Show()
    End Sub

End Module
