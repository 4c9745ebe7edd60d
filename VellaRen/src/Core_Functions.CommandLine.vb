' Turns the command items shown in the command listviews into the command line, and keeps the last
' listview consistent after each change. ProcessLastCommandsListView drives the work. It reads
' one-shot global flags, applies exclusivity and dependency processing to
' globalCurrentMyCommandItemsBrancH_, repopulates and recolours the last listview, calls
' BuildCommandString, updates toolbar and input controls, clears the flags and optionally
' executes. BuildCommandString picks which listview collections to use, either the live globals or
' a copy trimmed by a reset level, and feeds them to CollectAllListViewData. That function places
' each contributing item in a CommandStruct slot chosen by its SyntaxPosition. With Option Compare
' Text, string equality tests in this module ignore case.
Option Compare Text
Imports alnerel
Imports System.Resources
Imports System.Reflection
Imports System.Text.RegularExpressions
Partial Module Core_Functions

    ''' <summary>
    ''' Enforces mutual exclusion among the checked items of the current branch by clearing both
    ''' IsChecked and IsCheckedInListview on the items a checked item excludes. Value1 is 1 when at
    ''' least one item was unchecked and 0 otherwise, and ProcessLastCommandsListView uses that to
    ''' request a repopulate. Items are visited in branch order and read back from the branch on
    ''' each pass. An item unchecked by an earlier item therefore has IsCheckedInListview False by
    ''' the time it is reached, and its own exclusions are not applied.
    ''' </summary>
    Public Function ProcessAllListviewItemExclusivity(ByVal listVieW_ As ListView, ByVal supplementaryDatA_ As Declarations.ListviewItemSupplementaryDataStructArray) As Declarations.FunctionReturnStruct

        Dim returnStruct As New Declarations.FunctionReturnStruct
        Dim itemIndex As Integer
        Dim item As MyCommandItem
        Dim exclusivecheck As MyCommandItem
        Dim listviewItemIndex As Integer

        returnStruct.Value1 = 0
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("ProcessAllListviewItemExclusivity", True)

        ' Clears the request flag on entry, so each request is consumed by one call;
        ' ProcessLastCommandsListView relies on this instead of resetting the flag itself.
        globalProcessAllItemExclusivitY_ = False
        '*******************************************************************
        'Check all checked listview items against their exclusive item list
        '*******************************************************************
        For itemIndex = 0 To globalCurrentMyCommandItemsBrancH_.Count - 1

            item = globalCurrentMyCommandItemsBrancH_.Item(itemIndex)

            ' An item acts only when it is checked in the listview and has either a non-empty
            ' ExclusiveList or ExclusiveToAll; ExclusiveToAll takes priority over the list.
            If item.IsCheckedInListview And (Len(item.ExclusiveList) > 0 Or item.ExclusiveToAll) Then

                'if the item is "exclusive to all", uncheck all other checked items
                If globalCurrentMyCommandItemsBrancH_.Item(itemIndex).ExclusiveToAll Then

                    For itemIndex2 As Integer = 0 To globalCurrentMyCommandItemsBrancH_.Count - 1

                        exclusivecheck = globalCurrentMyCommandItemsBrancH_.Item(itemIndex2)

                        listviewItemIndex = exclusivecheck.ListviewIndex

                        ' Skips the exclusive item itself (matched by Index) and any item marked
                        ' ExemptFromExclusiveToAll or ExclusiveToNone; every other item is
                        ' unchecked whether or not it was checked.
                        If exclusivecheck.Index <> item.Index And Not exclusivecheck.ExemptFromExclusiveToAll And Not exclusivecheck.ExclusiveToNone Then

                            globalCurrentMyCommandItemsBrancH_.Item(itemIndex2).IsChecked = False
                            globalCurrentMyCommandItemsBrancH_.Item(itemIndex2).IsCheckedInListview = False

                            ' Value1 becomes 1 even when the target was already unchecked, so a
                            ' repopulate can be requested with no visible change.
                            returnStruct.Value1 = 1

                        End If

                    Next

                Else 'uncheck all items that the exclusive item list says to uncheck

                    'extract the exclusion list
                    Dim explist As String = item.ExclusiveList
                    Dim exclusionListPosition As Integer
                    Dim exclusionString As String

                    For itemIndex2 As Integer = 0 To globalCurrentMyCommandItemsBrancH_.Count - 1

                        exclusivecheck = globalCurrentMyCommandItemsBrancH_.Item(itemIndex2)

                        ' Only items shown in the listview (ListviewIndex not -1) can be matched
                        ' against the exclusion list.
                        If exclusivecheck.ListviewIndex <> -1 Then

                            ' Entries in ExclusiveList each end with "-": an item with a switch is
                            ' looked up as Switch & "-", and one without a switch as "-" &
                            ' DisplayName & "-". Example: DisplayName "Verbose" with no switch
                            ' searches for "-Verbose-".
                            If Len(exclusivecheck.Switch) > 0 Then
                                exclusionString = exclusivecheck.Switch & "-"
                            Else
                                exclusionString = "-" & exclusivecheck.DisplayName & "-"
                            End If

                            'see if this checked item is in the exclusive list
                            exclusionListPosition = InStr(explist, exclusionString, CompareMethod.Text)

                            ' InStr with CompareMethod.Text ignores case, and only the first
                            ' occurrence is put through the boundary test below; items marked
                            ' ExclusiveToNone are never unchecked.
                            If exclusionListPosition > 0 And Not exclusivecheck.ExclusiveToNone Then
                                'uncheck it if it is
                                listviewItemIndex = exclusivecheck.ListviewIndex
                                ' A hit only counts at the start of the list or right after a "-",
                                ' so a switch that is only the tail of another entry does not
                                ' match. Example: list "/ab-/c-" with switch "b" finds "b-" at 3,
                                ' preceded by "a", so nothing is unchecked. Switch "/c" finds
                                ' "/c-" at 5, preceded by "-", so that item is unchecked. A looked-up
                                ' string that starts with "-" ("-name-", or a switch such as "-q")
                                ' brings its own separator and counts wherever it is found.
                                If exclusionListPosition = 1 Then
                                    globalCurrentMyCommandItemsBrancH_.Item(itemIndex2).IsChecked = False
                                    globalCurrentMyCommandItemsBrancH_.Item(itemIndex2).IsCheckedInListview = False
                                    returnStruct.Value1 = 1
                                ElseIf Mid(explist, exclusionListPosition - 1, 1) = "-" Or Left(exclusionString, 1) = "-" Then
                                    globalCurrentMyCommandItemsBrancH_.Item(itemIndex2).IsChecked = False
                                    globalCurrentMyCommandItemsBrancH_.Item(itemIndex2).IsCheckedInListview = False
                                    returnStruct.Value1 = 1
                                End If

                            End If
                        End If

                    Next

                End If

            End If
        Next

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("ProcessAllListviewItemExclusivity", False)
        Return returnStruct

    End Function

    ''' <summary>
    ''' Produces a CommandStructArray indexed by each item's SyntaxPosition, so output order follows
    ''' SyntaxPosition rather than listview order. A listview whose selected item is flagged
    ''' ExtractDataOfSelectedItemOnly contributes just that item's switch data. Listview 7
    ''' contributes every row that passes its inclusion test. updateControlS_ lets the call enable
    ''' or disable Form1.ExecuteCommandButton.
    ''' </summary>
    Public Function CollectAllListViewData(ByVal listViewArraY_ As Declarations.MyListviewCollection, Optional ByVal updateControlS_ As Boolean = True, Optional ByVal collectNamesOfCommandsAndSubcommandsWithEmptySwitches As Boolean = False) As Declarations.CommandStructArray

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("CollectAllListViewData", True)

        Dim listviewArrayIndex As Integer
        Dim commandSyntaxArray As New Declarations.CommandStructArray
        Dim result_ As Declarations.CommandStructArray
        Dim commandSyntaxArrayPosition As Integer
        Dim listviewItemIndex As Integer
        Dim commandSyntaxArrayMax As Integer
        Dim selectedComboBoxPosition As Integer
        Dim command As MyCommandItem
        Dim currentSwitch As String
        Dim currentTextValue As String
        Dim currentMaximumIndex As Integer
        Dim helpItemSpecifiedInControls As Boolean
        Dim commandTextBoxSwitch As String
        Dim commandComboBoxSwitch As String

        ' Slots 0 to globalMaximumCommandAndSwitchCounT_ are allocated up front, so every
        ' SyntaxPosition must fall inside that range; the array is shrunk at the end.
        commandSyntaxArray.Item_ = New Declarations.CommandStruct(Declarations.globalMaximumCommandAndSwitchCounT_) {}

        command = Nothing
        ' Reset on every call; it is set again below only when a selected item has NoExecute and
        ' controls are being updated.
        globalNoExecutE_ = False

        If updateControlS_ Then
            Form1.ExecuteCommandButton.Enabled = True
        End If

        ' -1 means no slot is highlighted; it is set below when the last listview's currently
        ' selected item is checked.
        commandSyntaxArray.HighlightedItem = -1

        For listviewArrayIndex = 1 To listViewArraY_.Count

            ' The selected row is used only when the listview has a selection and its data asks
            ' for selected-item-only extraction; any other listview that fails this test
            ' contributes nothing, because the next branch is for listview 7 alone.
            If globalIndexOfCurrentlySelectedItemInListvieW_(listviewArrayIndex) <> -1 And listViewArraY_.Item(listviewArrayIndex).SupplementaryDataForItems.ExtractDataOfSelectedItemOnly Then

                ' Each row's Tag carries MyCommandItemIndex, the position of its MyCommandItem in
                ' SupplementaryDataForItems.
                selectedComboBoxPosition = listViewArraY_.Item(listviewArrayIndex).Listview_.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(listviewArrayIndex)).Tag.MyCommandItemIndex
                command = listViewArraY_.Item(listviewArrayIndex).SupplementaryDataForItems.Item(selectedComboBoxPosition)

                If Len(command.Switch) > 0 Then
                    commandTextBoxSwitch = command.Switch
                Else
                    ' An empty switch is replaced by DisplayName only when
                    ' collectNamesOfCommandsAndSubcommandsWithEmptySwitches is True; otherwise the
                    ' slot's switch is empty.
                    If collectNamesOfCommandsAndSubcommandsWithEmptySwitches Then commandTextBoxSwitch = command.DisplayName Else commandTextBoxSwitch = ""
                End If

                commandSyntaxArrayPosition = command.SyntaxPosition

                commandSyntaxArray.Item_(commandSyntaxArrayPosition).Switch = commandTextBoxSwitch
                commandSyntaxArray.Item_(commandSyntaxArrayPosition).IsCommandRoot = command.IsCommandRoot
                commandSyntaxArray.Item_(commandSyntaxArrayPosition).IsCaseSensitive = command.SwitchIsCaseSensitive
                commandSyntaxArray.Item_(commandSyntaxArrayPosition).Index = command.Index
                commandSyntaxArray.Item_(commandSyntaxArrayPosition).IsProCommand = command.IsProCommand

                ' currentMaximumIndex tracks the highest filled slot and later becomes both Count
                ' and the array's upper bound.
                If commandSyntaxArrayPosition > currentMaximumIndex Then currentMaximumIndex = commandSyntaxArrayPosition

                If Len(command.Switch) > 0 Then commandSyntaxArrayMax = commandSyntaxArrayPosition

                If command.NoExecute And updateControlS_ Then
                    'don't enable the execute button of any of the controls require no execution
                    globalNoExecutE_ = True
                    Form1.ExecuteCommandButton.Enabled = False
                End If

            ElseIf listViewArraY_.Item(listviewArrayIndex).Listview_.Items.Count > 0 And listviewArrayIndex = 7 And listViewArraY_.Item(listviewArrayIndex).SupplementaryDataForItems.Count > 0 Then

                ' If listview 7's currently selected item is a help item, collection switches to
                ' help mode, in which only help items and items flagged IncludeInHelpSyntax are
                ' emitted.
                helpItemSpecifiedInControls = False
                If listViewArraY_.Item(listviewArrayIndex).SupplementaryDataForItems.CurrentlySelectedItemIndex <> -1 Then
                    command = listViewArraY_.Item(listviewArrayIndex).SupplementaryDataForItems.Item(listViewArraY_.Item(listviewArrayIndex).SupplementaryDataForItems.CurrentlySelectedItemIndex)
                    If command.IsHelpItem Then
                        helpItemSpecifiedInControls = True
                    End If
                End If

                ' Every row of listview 7 is visited, and its data is found through the row's Tag,
                ' so row order and data order can differ.
                For listviewItemIndex = 0 To listViewArraY_.Item(listviewArrayIndex).Listview_.Items.Count - 1

                    selectedComboBoxPosition = listViewArraY_.Item(listviewArrayIndex).Listview_.Items(listviewItemIndex).Tag.MyCommandItemIndex
                    command = listViewArraY_.Item(listviewArrayIndex).SupplementaryDataForItems.Item(selectedComboBoxPosition)
                    commandSyntaxArrayPosition = command.SyntaxPosition

                    ' And binds tighter than Or, so this reads (enabled And set And Not help mode)
                    ' Or (help mode And (help item Or IncludeInHelpSyntax)). Example: in help mode
                    ' a disabled item with IncludeInHelpSyntax is still emitted, while an enabled,
                    ' set ordinary item is not.
                    If command.IsDisabled = False And ListviewItemIsSet(command) And Not helpItemSpecifiedInControls Or (helpItemSpecifiedInControls And (command.IsHelpItem Or command.IncludeInHelpSyntax)) Then

                        ' The text depends on the control type. A text-and-checkbox value counts
                        ' only while the item is checked, so unchecking it gives empty text, and
                        ' the checkbox-and-combobox value gets no TextValueAppendage.
                        If command.InputControlType = InputControlTypeEnum.TextAndCheckBox Then
                            If command.IsChecked Then
                                currentTextValue = command.CheckboxAndTextboxValue & command.TextValueAppendage
                            Else
                                currentTextValue = ""
                            End If
                        ElseIf command.InputControlType = InputControlTypeEnum.TextAndComboBox Then
                            currentTextValue = command.TextAndComboTextValue & command.TextValueAppendage
                        ElseIf command.InputControlType = InputControlTypeEnum.CheckBoxAndCombobox Then
                            currentTextValue = command.CheckAndComboTextValue
                        Else
                            currentTextValue = command.TextValue & command.TextValueAppendage
                        End If

                        ' Quoting flags are copied only when the AutoQuotePadding setting is on
                        ' and the text is not a multiple selection; otherwise both are forced off.
                        If My.Settings.AutoQuotePadding And Not command.TextValueContainsMultipleSelectioN_ Then
                            commandSyntaxArray.Item_(commandSyntaxArrayPosition).AlwaysQuote = command.AlwaysQuote
                            commandSyntaxArray.Item_(commandSyntaxArrayPosition).AutoQuote = command.AutoQuote
                        Else
                            commandSyntaxArray.Item_(commandSyntaxArrayPosition).AlwaysQuote = False
                            commandSyntaxArray.Item_(commandSyntaxArrayPosition).AutoQuote = False
                        End If

                        ' Marks this slot for highlighting when the row is the last listview's
                        ' currently selected item and is checked in the listview.
                        If listViewArraY_.Item(listviewArrayIndex).SupplementaryDataForItems.Count > 0 AndAlso (command.Index = listViewArraY_.Item(listviewArrayIndex).SupplementaryDataForItems.CurrentlySelectedItemIndex And command.IsCheckedInListview) Then commandSyntaxArray.HighlightedItem = commandSyntaxArrayPosition

                        commandSyntaxArray.Item_(commandSyntaxArrayPosition).IsListviewItem = True

                        currentSwitch = command.Switch

                        commandComboBoxSwitch = command.ComboboxOnlySwitch
                        commandTextBoxSwitch = command.TextboxOnlySwitch

                        ' Only checked rows contribute text and concatenation flags; an unchecked
                        ' row contributes a switch only if it is a help item.
                        If listViewArraY_.Item(listviewArrayIndex).Listview_.Items(listviewItemIndex).Checked Then

                            'add the proper amount of padding to the text portion of a userinput command that allows input (so the next command will be correctly processed in the parsing engine)
                            If ((Len(currentSwitch) > 0 Or Len(commandTextBoxSwitch) > 0 Or Len(commandComboBoxSwitch) > 0) And Len(currentTextValue) > 0) Or (Len(currentSwitch) > 0 And command.IsChecked) Then

                                ' The composite switch is built only when a switch exists and
                                ' there is text, or when a switch exists on a checked item. A
                                ' combobox-type control with a selection index above 0 appends
                                ' ComboboxOnlySwitch, and a text-type control with text appends
                                ' TextboxOnlySwitch. Example: Switch "/s", TextboxOnlySwitch ":"
                                ' and text "x" on a TextAndCheckBox give "/s:". When the outer
                                ' test fails, the slot's Switch is left as it was.
                                If (command.InputControlType = InputControlTypeEnum.CheckBoxAndCombobox Or command.InputControlType = InputControlTypeEnum.TextAndComboBox) And command.ComboBoxItems.CurrentlySelected > 0 Then
                                    commandSyntaxArray.Item_(commandSyntaxArrayPosition).Switch = currentSwitch & command.ComboboxOnlySwitch
                                ElseIf (command.InputControlType = InputControlTypeEnum.TextAndCheckBox Or command.InputControlType = InputControlTypeEnum.TextAndComboBox) And Len(currentTextValue) > 0 Then
                                    commandSyntaxArray.Item_(commandSyntaxArrayPosition).Switch = currentSwitch & command.TextboxOnlySwitch
                                Else
                                    commandSyntaxArray.Item_(commandSyntaxArrayPosition).Switch = currentSwitch
                                End If

                            End If

                            ' Only checked rows and help items raise currentMaximumIndex, so an
                            ' unchecked non-help row above that maximum fills a slot that the
                            ' final ReDim drops.
                            If commandSyntaxArrayPosition > currentMaximumIndex Then currentMaximumIndex = commandSyntaxArrayPosition

                            commandSyntaxArray.Item_(commandSyntaxArrayPosition).Text = currentTextValue
                            commandSyntaxArray.Item_(commandSyntaxArrayPosition).ConcatenateTextValueToPrevText = command.ConcatenateTextValueToPrevText
                            commandSyntaxArray.Item_(commandSyntaxArrayPosition).ConcatenateSwitchToPrevText = command.ConcatenateSwitchToPrevText
                            commandSyntaxArray.Item_(commandSyntaxArrayPosition).AppendToNextText = command.AppendToNextText

                        ElseIf command.IsHelpItem Then

                            'additional padding is not required for switch only options since there is no text to pad
                            commandSyntaxArray.Item_(commandSyntaxArrayPosition).Switch = currentSwitch

                            If commandSyntaxArrayPosition > currentMaximumIndex Then currentMaximumIndex = commandSyntaxArrayPosition

                        End If

                        ' These attributes are written for every included row, whether checked or
                        ' not.
                        commandSyntaxArray.Item_(commandSyntaxArrayPosition).Index = command.Index

                        commandSyntaxArray.Item_(commandSyntaxArrayPosition).IsCaseSensitive = command.SwitchIsCaseSensitive
                        commandSyntaxArray.Item_(commandSyntaxArrayPosition).ForceTextValueColorToSwitchColor = command.ForceTextValueColorToSwitchColor
                        commandSyntaxArray.Item_(commandSyntaxArrayPosition).IsPassword = command.IsPassword
                        commandSyntaxArray.Item_(commandSyntaxArrayPosition).QuotingGroup = command.QuotingGroup

                    End If

                Next

            End If

        Next

        ' Count is the highest filled index, not the number of filled slots. Example: slots 2 and
        ' 5 used give Count 5 and bounds 0 to 5, with slots 0, 1, 3 and 4 left as default
        ' structures. With nothing filled, both Count and the upper bound are 0.
        commandSyntaxArray.Count = currentMaximumIndex
        ReDim Preserve commandSyntaxArray.Item_(currentMaximumIndex)

        result_ = commandSyntaxArray

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("CollectAllListViewData", False)

        Return result_

    End Function

    ''' <summary>
    ''' Runs, in a fixed order, whatever work the global request flags ask for after a change in the
    ''' last commands listview: exclusivity, dependencies, repopulation, control reload, colours,
    ''' command string, toolbar and input state, and reset-button state, then flag reset and
    ''' optional execution. The order matters because earlier steps raise flags that later steps
    ''' read. An exclusivity change forces repopulation, repopulation forces colour processing, and
    ''' a single-item dependency change forces control reload and refocus.
    ''' </summary>
    Public Function ProcessLastCommandsListView(Optional ByVal buildCommandStrinG_ As Boolean = False, Optional ByVal processColorS_ As Boolean = False, Optional ByVal processExclusivitY_ As Boolean = False, Optional ByVal loadItemDataFromTreeIntoControlS_ As Boolean = False) As Integer

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("ProcessLastCommandsListView", True)

        If globalEnableSwitchExclusivityProcessinG_ Then
            If globalProcessSelectedItemExclusivitY_ Then
                ' A return of 1 means the selected item's exclusions changed other items, so all
                ' dependencies are re-evaluated and the listview rebuilt.
                If ProcessCurrentlySelectedLisviewItemExclusivity(Form1.LastCommandsListView, True, LastCommandsListViewItemCustomDatA_) = 1 Then
                    globalRepopulateLastListvieW_ = True
                    globalProcessAllItemDependencieS_ = True
                End If
            End If
            If globalProcessAllItemExclusivitY_ Then 'the global dependency exclusivity processing flag is set to false on entry
                If ProcessAllListviewItemExclusivity(Form1.LastCommandsListView, LastCommandsListViewItemCustomDatA_).Value1 = 1 Then
                    globalRepopulateLastListvieW_ = True
                End If
            End If
        End If

        ''**********************************************************************************************
        ''Process item dependencies
        ''**********************************************************************************************
        Dim command As String
        Dim refocus As Boolean
        ' All-item processing takes precedence when both dependency flags are set.
        If globalProcessAllItemDependencieS_ Or globalProcessSingleItemDependencieS_ Then

            'process the enable/disable dependencies

            Dim returnStruct As New Declarations.FunctionReturnStruct

            ' -1 is passed when every item's dependencies are requested; otherwise the
            ' MyCommandItemIndex of the selected last-listview row names the single item.
            If globalProcessAllItemDependencieS_ Then
                returnStruct = ProcessSwitchDependencies(-1)
            Else
                returnStruct = ProcessSwitchDependencies(globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items(globalIndexOfCurrentlySelectedItemInListvieW_(MyListviewIndexes.LastCommandsListview)).Tag.MyCommandItemIndex)
                ' Value1 = 1 from single-item processing makes the input controls reload from the
                ' tree and passes focus on at the end; Value2 = 1 from either path forces
                ' repopulation.
                If returnStruct.Value1 = 1 Then
                    globalLoadItemDataFromTreeIntoControlS_ = True
                    refocus = True
                End If
            End If

            If returnStruct.Value2 = 1 Then globalRepopulateLastListvieW_ = True

        End If

        '*********************************************************************************
        'Update and format the listview
        '*********************************************************************************
        If globalRepopulateLastListvieW_ Then
            ' Rebuilding the listview from the branch also requests colour processing, which runs
            ' further down in this same call.
            PopulateListview(globalCurrentMyCommandItemsBrancH_, 7, True, False)
            globalProcessItemsColorS_ = True
        End If

        '*********************************************************************************
        'Update the controls
        '*********************************************************************************
        If globalLoadItemDataFromTreeIntoControlS_ Then

            'set the check value of the listview item with the value
            'from the command tree.
            ProcessInputControlsVisibilityAndLoadData(Form1.LastCommandsListView, Form1.InputCheckGroupBox, Form1.MultiInputText, LastCommandsListViewItemCustomDatA_)

        End If

        '*********************************************************************************
        'Process all item colors
        '*********************************************************************************
        If Not globalDoingBatchUncheckinG_ And globalProcessItemsColorS_ Then ProcessLastListviewItemsColors(Form1.LastCommandsListView, LastCommandsListViewItemCustomDatA_)

        '*********************************************************************************
        'Now build the command text for the command box (if required)
        '*********************************************************************************
        If globalBuildCommandStrinG_ And Not globalDoingBatchUncheckinG_ Then command = BuildCommandString()

        '*********************************************************************************
        'Enable/disable the Add To Favourites control
        '*********************************************************************************
        If Len(Form1.CommandBox.Text) > 1 Then
            ' Add To Favourites needs more than one character in the command box.
            Form1.AddToFavouritesToolStripButton.Enabled = True
        Else
            Form1.AddToFavouritesToolStripButton.Enabled = False
        End If

        'disable the "Add To Favourites" when it is certain that the command string is going to be false
        If GetRemainingExecutions() = 0 And globalEvaluationSwitcH_ Then
            ' With no remaining executions and the evaluation switch set, any pro command set
            ' depth above 0 overrides the enable just made.
            If globalProCommandSetDeptH_ > 0 Then
                Form1.AddToFavouritesToolStripButton.Enabled = False
            End If
        End If

        '*********************************************************************************
        'Process the command history controls
        '*********************************************************************************
        If globalUpdateNavigationHistoryControlS_ Then UpdateNavigationtionHistoryControls()

        '*********************************************************************************
        'Move the focus to the input control group box (if required)
        '*********************************************************************************
        If globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex <> -1 Then
            ' The selected item decides input masking, and password items are masked only when
            ' PasswordMaskingEnabled is set. In a WinForms TextBox, UseSystemPasswordChar takes
            ' precedence over PasswordChar.
            Dim currentItem As MyCommandItem = globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex)
            If currentItem.IsPassword And My.Settings.PasswordMaskingEnabled Then
                Form1.MultiInputText.PasswordChar = Char.Parse("*")
                Form1.MultiInputText.UseSystemPasswordChar = True
            Else
                Form1.MultiInputText.PasswordChar = ""
                Form1.MultiInputText.UseSystemPasswordChar = False
            End If
            If currentItem.IsDisabled Or currentItem.IsReadOnly Then
                ' Form1.Dummy is shown while the selected item is disabled or read-only and hidden
                ' otherwise.
                Form1.Dummy.Visible = True
            Else
                Form1.Dummy.Visible = False
            End If
        End If
        ' refocus is only set by single-item dependency processing above.
        If refocus Then
            PassFocus()
        End If

        '*****************************************************************************
        'Process the "Reset All Buttons Control"
        '*****************************************************************************
        ProcessResetAllButtonEnabledState()

        '************************************************************************
        'Now reset all global temporary variables used for processing to false
        '************************************************************************
        globalLoadItemDataFromTreeIntoControlS_ = False
        ' These flags are one-shot requests: callers set them before the call and each call clears
        ' them, so no request carries over. globalProcessAllItemExclusivitY_ is not in this list;
        ' it is cleared inside ProcessAllListviewItemExclusivity.
        globalUpdateNavigationHistoryControlS_ = False
        globalProcessItemsColorS_ = False
        globalProcessSelectedItemExclusivitY_ = False
        globalBuildCommandStrinG_ = False
        globalProcessAllItemDependencieS_ = False
        globalProcessSingleItemDependencieS_ = False
        globalRepopulateLastListvieW_ = False

        '*****************************
        'Execute (if necessary)
        '*****************************
        If globalExecutE_ And Len(Form1.CommandBox.Text) > 0 Then
            'reset globalfalsereturn presented flag before executing
            globalFalseReturnPresS_ = False
            ' Executes globalInternalFinalCommandStrinG_ rather than the command box text; the box
            ' only has to be non-empty.
            ExecuteCMD(globalInternalFinalCommandStrinG_, False, True, False, OverwriteModeEnum.Default, "", True, False, True)
        End If

        ' globalExecutE_ is cleared whether or not execution took place.
        globalExecutE_ = False

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("ProcessLastCommandsListView", False)

    End Function

    ''' <summary>
    ''' Mirrors Form1.InputCheckBox onto the last listview row of the branch's currently selected
    ''' item, found through that item's ListviewIndex. The row is checked only when InputCheckBox is
    ''' checked and a selection exists; every other case takes the uncheck path.
    ''' </summary>
    Public Function ProcessInputCheckBox(ByVal togglE_ As Boolean) As Integer

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("ProcessInputCheckBox", True)

        'set the listview checkbox if required
        If Form1.InputCheckBox.Checked And globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex >= 0 Then
            globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items(globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).ListviewIndex).Checked() = True
        Else
            globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items(globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).ListviewIndex).Checked() = False
        End If

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("ProcessInputCheckBox", False)

    End Function

    ''' <summary>
    ''' Builds a new collection with slots 0 to 8 and assigns slots 1 to 8 from the source, leaving
    ''' slot 0 at its default. The source must therefore have at least nine slots, and Count is
    ''' taken from it unchanged.
    ''' </summary>
    Public Function CopyMyListviewCollection(ByVal iteM_ As Declarations.MyListviewCollection) As Declarations.MyListviewCollection

        Dim result_ As New Declarations.MyListviewCollection
        result_.Item = New Declarations.MyListview(8) {}

        For i = 1 To 8
            result_.Item(i) = iteM_.Item(i)
        Next

        result_.Count = iteM_.Count

        Return result_

    End Function

    ''' <summary>
    ''' Builds the command text from listview data through CollectAllListViewData and
    ''' ColourFormatToCommandTextBox, and returns that result. It returns an empty string unless a
    ''' tree is current and listview 1 has a selection. buildModE_ 0 lets the collection update the
    ''' execute button, 1 does not, and 3 also gathers display names for items with empty switches.
    ''' When resetLeveL_ is above 0, only modes 1 and 3 are handled.
    ''' </summary>
    Public Function BuildCommandString(Optional ByVal buildModE_ As Integer = 0, Optional ByVal resetLeveL_ As Integer = 0) As String

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("BuildCommandString", True)

        Dim result_ As String
        If Not globalCurrentMyListviewTreeIndeX_ = -1 And Not globalIndexOfCurrentlySelectedItemInListvieW_(1) = -1 Then

            If resetLeveL_ > 0 Then

                Dim index As Integer
                Dim commandItemArray As Declarations.CommandStructArray
                Dim supplementaryDataX As New Declarations.MyListviewCollection

                '**************************************************************************
                'Fill the listview item commandcollectionitem collections from those stored
                'in the global tree array.
                '**************************************************************************
                supplementaryDataX = CopyMyListviewCollection(globalListviewArraY_)
                ' Slot 1 always comes from the stored tree for the current tree index rather than
                ' from the live listview.
                supplementaryDataX.Item(1).SupplementaryDataForItems = myCommandsTreE_(globalCurrentMyListviewTreeIndeX_)
                index = 1
                ' Listview n (2 to 6) is kept only if it has items and resetLeveL_ exceeds n, and
                ' index records the highest one kept. Example: resetLeveL_ 4 with listviews 2 and
                ' 3 populated keeps 2 and 3, sets 4 to 6 to Nothing and leaves index at 3.
                If Form1.CommandsListView2.Items.Count > 0 And resetLeveL_ > 2 Then

                    supplementaryDataX.Item(2).SupplementaryDataForItems = CopyMyCommandItemCollection(2, False)
                    index = 2

                Else
                    supplementaryDataX.Item(2).SupplementaryDataForItems = Nothing
                End If

                If Form1.CommandsListView3.Items.Count > 0 And resetLeveL_ > 3 Then

                    supplementaryDataX.Item(3).SupplementaryDataForItems = CopyMyCommandItemCollection(3, False)
                    index = 3

                Else
                    supplementaryDataX.Item(3).SupplementaryDataForItems = Nothing
                End If

                If Form1.CommandsListView4.Items.Count > 0 And resetLeveL_ > 4 Then

                    supplementaryDataX.Item(4).SupplementaryDataForItems = CopyMyCommandItemCollection(4, False)
                    index = 4

                Else
                    supplementaryDataX.Item(4).SupplementaryDataForItems = Nothing
                End If

                If Form1.CommandsListView5.Items.Count > 0 And resetLeveL_ > 5 Then

                    supplementaryDataX.Item(5).SupplementaryDataForItems = CopyMyCommandItemCollection(5, False)
                    index = 5

                Else
                    supplementaryDataX.Item(5).SupplementaryDataForItems = Nothing
                End If

                If Form1.CommandsListView6.Items.Count > 0 And resetLeveL_ > 6 Then

                    supplementaryDataX.Item(6).SupplementaryDataForItems = CopyMyCommandItemCollection(6, False)
                    index = 6

                Else
                    supplementaryDataX.Item(6).SupplementaryDataForItems = Nothing
                End If

                ' The last listview needs resetLeveL_ above 7 and is copied with index + 1, the
                ' position just after the highest kept listview.
                If globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items.Count > 0 And resetLeveL_ > 7 Then

                    supplementaryDataX.Item(7).SupplementaryDataForItems = CopyMyCommandItemCollection(index + 1, False)

                Else
                    supplementaryDataX.Item(7).SupplementaryDataForItems = Nothing
                End If

                If buildModE_ <> 0 Then

                    If buildModE_ = 1 Then

                        commandItemArray = CollectAllListViewData(supplementaryDataX, False)
                        result_ = ColourFormatToCommandTextBox("", commandItemArray, Form1.CommandBox, False, False)

                    ElseIf buildModE_ = 3 Then

                        commandItemArray = CollectAllListViewData(supplementaryDataX, False, True)
                        result_ = ColourFormatToCommandTextBox("", commandItemArray, Form1.CommandBox, False, False)

                    End If

                End If

            Else

                If globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items.Count > 0 Then

                    ' Without a reset level, the last listview's data is pointed at the current
                    ' branch before collecting, or set to Nothing when the listview is empty.
                    globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).SupplementaryDataForItems = globalCurrentMyCommandItemsBrancH_

                Else

                    globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).SupplementaryDataForItems = Nothing

                End If

                If buildModE_ = 0 Then

                    Dim commandItemArray As Declarations.CommandStructArray = CollectAllListViewData(globalListviewArraY_)
                    ' Mode 0 passes True as the fourth argument to ColourFormatToCommandTextBox;
                    ' modes 1 and 3 pass False.
                    result_ = ColourFormatToCommandTextBox("", commandItemArray, Form1.CommandBox, True, True)

                ElseIf buildModE_ = 1 Then

                    Dim commandItemArray As Declarations.CommandStructArray = CollectAllListViewData(globalListviewArraY_, False)
                    result_ = ColourFormatToCommandTextBox("", commandItemArray, Form1.CommandBox, False, True)

                ElseIf buildModE_ = 3 Then

                    Dim commandItemArray As Declarations.CommandStructArray = CollectAllListViewData(globalListviewArraY_, False, True)
                    result_ = ColourFormatToCommandTextBox("", commandItemArray, Form1.CommandBox, False, True)

                End If

            End If

        Else
            result_ = ""
        End If

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("BuildCommandString", False)

        Return result_

    End Function

    ''' <summary>
    ''' Scans listviews 6 down to 1 and returns the first visible one. If none is visible, the loop
    ''' runs out with the counter at 0, so 0 is returned.
    ''' </summary>
    Public Function GetHighestVisibleCommandsListview() As Integer

        Dim result_ As Integer

        For result_ = 6 To 1 Step -1

            If globalListviewArraY_.Item(result_).Listview_.Visible Then
                Exit For
            End If

        Next

        Return result_

    End Function

    ''' <summary>
    ''' Returns False only when every OS key in unsupportedOsNamE_ appears in globalOSNamE_. The
    ''' string is read as "."-separated groups of ","-separated keys. Each key is counted, and
    ''' counted as present when InStr finds it in globalOSNamE_, ignoring case. Example: three keys
    ''' with two found give counts 3 and 2, so the result is True. Empty input, or
    ''' processOSKeyStringS_ off, gives True.
    ''' </summary>
    Public Function SupportedByThisOperatingSystem(ByVal unsupportedOsNamE_ As String) As Boolean

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("SupportedByThisOperatingSystem", True)

        Dim result_ As Boolean = True
        Dim osIndex As Integer
        Dim osKeysPresent As Integer
        Dim tempString As String
        Dim osKeyIndex As Integer
        Dim osPrefixCount As Integer

        osIndex = 0

        If processOSKeyStringS_ Then

            If Len(unsupportedOsNamE_) > 0 Then

                ' Each loop stops at the first empty value returned, so an empty group ends the
                ' whole scan.
                While 1

                    osIndex = osIndex + 1

                    tempString = GetCharacterSeparatedValue(".", unsupportedOsNamE_, osIndex, 0, 0)

                    If Len(tempString) > 0 Then

                        osKeyIndex = 0

                        While 1

                            osKeyIndex = osKeyIndex + 1

                            Dim osKey As String = GetCharacterSeparatedValue(",", tempString, osKeyIndex, 0, 0)

                            If Len(osKey) > 0 Then

                                osPrefixCount = osPrefixCount + 1

                                If InStr(globalOSNamE_, osKey, CompareMethod.Text) > 0 Then osKeysPresent = osKeysPresent + 1

                            Else

                                Exit While

                            End If

                        End While

                    Else

                        Exit While

                    End If

                End While

                ' If the first value read is empty, no key is counted and 0 = 0 holds, so the
                ' result is False even though nothing matched.
                If osPrefixCount = osKeysPresent Then result_ = False

            End If

        End If

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("SupportedByThisOperatingSystem", False)

        Return result_

    End Function

    Public Function FormatMyListviewItemDisplayName(ByVal namE_ As String) As String

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("FormatMyListviewItemDisplayName", True)

        ' The name is trimmed before CapitatalizeFirstCharsOfWordsInString is called with False,
        ' and that call's result is returned.
        namE_ = Trim(namE_)
        Dim stringX_ As String = CapitatalizeFirstCharsOfWordsInString(namE_, False)

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("FormatMyListviewItemDisplayName", False)

        Return stringX_

    End Function

    ''' <summary>
    ''' Maps a command tree index to its name. shortForM_ 0 gives the full name, 1 a shorter one and
    ''' 2 a compact tag without spaces; index 7 gives the same text for forms 0 and 1.
    ''' </summary>
    Public Function GetMyCommandTreeName(ByVal treeIndeX_ As Integer, Optional ByVal shortForM_ As Integer = 0) As String

        Dim result_ As String

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("GetMyCommandTreeName", True)

        Select Case treeIndeX_

            Case 0

                Select Case shortForM_

                    Case 0

                        result_ = "Active Directory Management"

                    Case 1

                        result_ = "Active Directory"

                    Case 2

                        result_ = "ADMgmt"

                End Select

            Case 1

            Case 6

                Select Case shortForM_

                    Case 0

                        result_ = "Network Management"

                    Case 1

                        result_ = "Network"

                    Case 2

                        result_ = "NetMgmt"

                End Select

            Case 2

                Select Case shortForM_

                    Case 0

                        result_ = "Disk/Data Management"

                    Case 1

                        result_ = "Disk/Data"

                    Case 2

                        result_ = "DiskDataMgmt"

                End Select

            Case 10

                Select Case shortForM_

                    Case 0

                        result_ = "Security Management"

                    Case 1

                        result_ = "Security"

                    Case 2

                        result_ = "SecurityMgmt"

                End Select

            Case 11

                Select Case shortForM_

                    Case 0

                        result_ = "System Management"

                    Case 1

                        result_ = "System"

                    Case 2

                        result_ = "SystemMgmt"

                End Select

            Case 5

                Select Case shortForM_

                    Case 0

                        result_ = "Internet Management"

                    Case 1

                        result_ = "Internet"

                    Case 2

                        result_ = "InternetMgmt"

                End Select

            Case 9

                Select Case shortForM_

                    Case 0

                        result_ = "Process/Service Management"

                    Case 1

                        result_ = "Process/Service"

                    Case 2

                        result_ = "ProcessSrvcMgmt"

                End Select

            Case 3

                Select Case shortForM_

                    Case 0

                        result_ = "File/Folder Management"

                    Case 1

                        result_ = "File/Folder"

                    Case 2

                        result_ = "FileFolderMgmt"

                End Select

            Case 4

                Select Case shortForM_

                    Case 0

                        result_ = "Hardware Management"

                    Case 1

                        result_ = "Hardware"

                    Case 2

                        result_ = "HardwareMgmt"

                End Select

            Case 7

                Select Case shortForM_

                    Case 0

                        result_ = "Performance Monitoring"

                    Case 1

                        result_ = "Performance Monitoring"

                    Case 2

                        result_ = "PerfMonitoring"

                End Select

            Case 8

                Select Case shortForM_

                    Case 0

                        result_ = "Printer/Fax Management"

                    Case 1

                        result_ = "Printer/Fax"

                    Case 2

                        result_ = "PrinterFaxMgmt"

                End Select

        End Select

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("GetMyCommandTreeName", False)

        Return result_

    End Function

End Module
