Option Compare Text
Option Explicit On
Option Strict On

''' <summary>
''' The store is kept newest first: index 0 is the most recently used command.
''' </summary>
Module Autocomplete


    ''' <summary>
    ''' A command is captured only when the setting and both capture flags are on and the trimmed
    ''' input is not empty.
    ''' </summary>
    Function CaptureAutocomplete() As Integer

        'Enable execution tracing if it is turned on
        If globalExecutionTracingEnableD_ = True Then ProcessExecutionTracing("CaptureAutocomplete", True)

        'Create some scratch space
        Dim AutocompleteStringScratch As String

        'Remove redundant spaces
        AutocompleteStringScratch = Trim(Form1.MultiInputText.Text)

        'Do we need to capture this command?
        If My.Settings.AutoCompleteEnabled = True And globalCaptureAutocompletE_ = True _
        And globalCaptureAutocompletE2_ = True _
        And Len(AutocompleteStringScratch) > 0 Then


            ' A new entry needs at least two characters and a visible input box. At most one entry
            ' is added per call, so the single RemoveAt below keeps the store at the limit unless
            ' the limit is lowered, in which case it shrinks by one per captured command.
            If Len(AutocompleteStringScratch) > 1 And Form1.MultiInputText.Visible = True And Not globalAutocompleteStorE_.Contains(AutocompleteStringScratch) Then
                'don't store single characters or null or capture commands that exist in the command list as well
                'insert the new command at the top of the list
                globalAutocompleteStorE_.Insert(0, AutocompleteStringScratch)

            ElseIf globalAutocompleteStorE_.Contains(AutocompleteStringScratch) And globalAutocompleteStorE_.IndexOf(AutocompleteStringScratch) <> 0 Then

                'this command is already in the stack and it is not the most recently used item in the list
                'put it to the front of the list and bump all the others down 1
                globalAutocompleteStorE_.Remove(AutocompleteStringScratch)
                ' An entry already at index 0 is left where it is.
                globalAutocompleteStorE_.Insert(0, AutocompleteStringScratch)

            End If

            'test the autocomplete stack for too many commands
            If globalAutocompleteStorE_.Count > My.Settings.MaximumAutoCompleteItems Then

                'if we are here remove the extra command from the stack
                globalAutocompleteStorE_.RemoveAt(My.Settings.MaximumAutoCompleteItems)

            End If

        End If

        'disable execution tracing if it is turned on
        If globalExecutionTracingEnableD_ = True Then ProcessExecutionTracing("CaptureAutocomplete", False)

    End Function
    Function ProcessAutocompleteDisplay() As Integer

        'Enable execution tracing if it is turned on
        If globalExecutionTracingEnableD_ = True Then ProcessExecutionTracing("ProcessAutocomplete", True)

        'If autocomplete is turned on then process it
        'Everytime a letter is pressed we reevaluate the user's list and display
        'any matches that are longer than the letters they have already typed in
        If My.Settings.AutoCompleteEnabled = True Then
            ' Empty input, an unfocused box or an empty store hides the list instead of rebuilding
            ' it.
            If Form1.MultiInputText.Text.Length > 0 And Form1.MultiInputText.Focused = True And globalAutocompleteStorE_.Count > 0 Then


                'we need to determine here if we should even run autocomplete. If the activity
                'buttonframe at the end of the commandnumber selection button has had its
                'password field clicked, then the user has clicked the textbox where they are supposed to type their
                'password in the content viewer. In this case we want to bypass autocomplete

                If globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex <> -1 AndAlso globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).IsPassword Then

                    If My.Settings.CapturePasswordsForAutoComplete = False Then

                        ' The list box keeps its previous contents and visibility here.
                        If globalExecutionTracingEnableD_ = True Then ProcessExecutionTracing("ProcessAutocomplete", False)
                        Exit Function

                    End If

                End If





                'create local variables to hold values we must track
                Dim AutoCompleteListBoxItemHeight As Integer
                Dim AutoCompleteLoopCounter As Integer

                'compute the height of an item in the listbox
                AutoCompleteListBoxItemHeight = CInt(SystemFonts.DefaultFont.GetHeight + 3)

                'clear the autocomplete listbox
                Form1.AutocompleteListBox.Items.Clear()

                'this will prevent repainting until we add all of our items
                Form1.AutocompleteListBox.BeginUpdate()

                'Check the autocomplete array and load the autocomplete listbox



                For AutoCompleteLoopCounter = 0 To globalAutocompleteStorE_.Count - 1

                    'Only add this item if the leftmost characters of this item
                    'that match the number of characters that the user has
                    'currently typed in, match the enture string of the user inpu
                    'search this item until the number of characters the user has
                    'typed in, keep comparing to the next item if these are the
                    'leftmost characters
                    If Left(globalAutocompleteStorE_.Item(AutoCompleteLoopCounter), Len(Form1.MultiInputText.Text)) = Form1.MultiInputText.Text _
                    And globalAutocompleteStorE_.Item(AutoCompleteLoopCounter).Length <> Form1.MultiInputText.Text.Length Then

                        ' Matches keep the store's newest-first order. The prefix test ignores
                        ' case under Option Compare Text, and entries as long as the input are
                        ' skipped. For input "dir", "dir /s" is listed, but "dir" and "di" are
                        ' not.
                        Form1.AutocompleteListBox.Items.Add(globalAutocompleteStorE_.Item(AutoCompleteLoopCounter))

                    End If

                Next

                'if the number of items in the listbox is still greater than zero we can display the listbox or if 
                'not we hide it if it is visible currently
                If Form1.AutocompleteListBox.Items.Count > 0 Then

                    'This next set of options places the listbox where we want it
                    Form1.AutocompleteListBox.Width = Form1.MultiInputText.Width
                    ' The list box is placed using the sum of the nested container offsets, plus
                    ' 4.
                    Form1.AutocompleteListBox.Left = Form1.LastCommandsListViewGroupBox.Left + Form1.MultiInputTextGroupBox.Left + Form1.MultiInputText.Left + 4
                    ' This reduces to MultiInputTextGroupBox.Bottom + BuilderTabToolStrip.Bottom +
                    ' 12, because the MainTabControl.Bottom terms cancel.
                    Form1.AutocompleteListBox.Top = Form1.MainTabControl.Bottom - (Form1.MainTabControl.Bottom - (Form1.MultiInputTextGroupBox.Bottom + Form1.BuilderTabToolStrip.Bottom)) + 12


                    'Set the height of the listbox to the height of an item x the number of items in the listbox
                    'but stick to 8 items only if the listbox is going to be taller than the 9th item in the list
                    'for a pleasant look. Sometimes you just won't be able to see the last item in the list in this case
                    'The list will become scroll if the user keeps typing.
                    If Form1.AutocompleteListBox.Items.Count < 8 Then

                        ' With an item height of 16, five matches give a height of 80.
                        Form1.AutocompleteListBox.Height = CInt(Form1.AutocompleteListBox.Items.Count * AutoCompleteListBoxItemHeight)

                    Else

                        ' Eight or more matches are capped at seven rows, 112 at an item height of
                        ' 16, and the rest are reached by scrolling.
                        Form1.AutocompleteListBox.Height = CInt(7 * AutoCompleteListBoxItemHeight)

                    End If

                    'make the listbox visible and move it to the front
                    'of the z-order of the content viewer panel we are using to
                    'display it's contents. this is very important.
                    Form1.AutocompleteListBox.Visible = True
                    Form1.AutocompleteListBox.BringToFront()

                Else

                    ' EndUpdate still runs below, so every BeginUpdate is balanced.
                    Form1.AutocompleteListBox.Visible = False

                End If

                'allow the listbox to update and paint
                Form1.AutocompleteListBox.EndUpdate()

            Else

                'Turn off the autocomplete listbox if its still visible
                Form1.AutocompleteListBox.Visible = False

            End If

        End If

        'disable execution tracing if it is turned on
        If globalExecutionTracingEnableD_ = True Then ProcessExecutionTracing("ProcessAutocomplete", False)

    End Function
    ''' <summary>
    ''' Nothing happens unless an item is selected.
    ''' </summary>
    Function ProcessAutoCompleteSelect() As Integer

        'Enable execution tracing if it is turned on
        If globalExecutionTracingEnableD_ = True Then ProcessExecutionTracing("ProcessAutoCompleteSelect", True)

        'if they are anything selected then take that value and put it in
        'the textbox so that it can be processed.
        If Form1.AutocompleteListBox.SelectedItems.Count > 0 Then

            'Take the item selected and put it the inputtextbox
            Form1.MultiInputText.Text = Form1.AutocompleteListBox.Items.Item(Form1.AutocompleteListBox.SelectedIndex).ToString
            ProcessLastCommandsListView(False, False, False, False)
            'Update the working folder and empty the content viewer
            'since the user is entering a new command
            PassFocus()


            'forces cursor to end of string
            Form1.MultiInputText.SelectionStart = Form1.MultiInputText.TextLength + 1
            ' A start past the end is clamped to the text length, which puts the caret after the
            ' last character.
            Form1.MultiInputText.SelectionLength = 0

        End If

        'disable execution tracing if it is turned on
        If globalExecutionTracingEnableD_ = True Then ProcessExecutionTracing("ProcessAutoCompleteSelect", False)

    End Function

End Module
