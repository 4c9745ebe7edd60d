''' <summary>
''' Builds the option list for a port-query command by appending nine entries, one at a time, to a
''' growing array, then setting Count from the last index. A running index starting at -1 and a
''' running syntax position seeded from the shared counter globalNextSyntaxPosition_ are each
''' advanced once per entry, so entries get consecutive Index and SyntaxPosition values in the order
''' they are written. Two entries offer combo boxes filled through IncrementComboIndex and
''' SetComboBoxData. The list is returned through the function-name variable.
''' </summary>
Module PortQuery
    Public Function InitializePortQueryData() As MyCommandItemCollection
        ' False, as in the PathPing list. IsEndOfBranch marks this list as a final branch, and no
        ' entry gets a sub-collection.
        InitializePortQueryData.ExtractDataOfSelectedItemOnly = False
        InitializePortQueryData.IsEndOfBranch = True
        ' -1 means no entry is selected yet.
        InitializePortQueryData.CurrentlySelectedItemIndex = -1

        Dim aMyCommandItem As New MyCommandItem()
        ' anIndex starts one below the first slot because it is incremented before each use,
        ' giving slots 0 to 8.
        Dim anIndex As Integer = -1
        ' The shared counter is raised once per call, not once per entry. For example, if it is 10
        ' on entry it becomes 11, and the nine entries then get SyntaxPositions 12 through 20.
        globalNextSyntaxPosition_ += 1

        With InitializePortQueryData
            ' Only this local copy advances per entry, so the global changes just by the single
            ' increment above.
            Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_

            ' Every entry except Help starts from InitializeMyCommandItem rather than New, so each
            ' carries whatever that helper returns.
            aMyCommandItem = InitializeMyCommandItem()
            anIndex += 1
            currentSyntaxPosition += 1

            aMyCommandItem.Index = anIndex
            aMyCommandItem.DisplayName = "server IP / server name"
            aMyCommandItem.Switch = "-n"
            aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
            aMyCommandItem.IsRequired = True
            aMyCommandItem.AutoQuote = True
            aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aMyCommandItem.SyntaxPosition = currentSyntaxPosition

            ' ReDim Preserve grows .Item to anIndex + 1 slots while keeping earlier entries, so
            ' the array length always matches the entries written so far. The first ReDim Preserve
            ' also creates the array.
            ReDim Preserve .Item(anIndex)
            .Item(anIndex) = aMyCommandItem

            aMyCommandItem = InitializeMyCommandItem()
            anIndex += 1
            currentSyntaxPosition += 1

            aMyCommandItem.Index = anIndex
            aMyCommandItem.DisplayName = "protocol"
            aMyCommandItem.Switch = "-p"
            aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            ' The (True, True) call's result is discarded, and it is made once per combo list,
            ' ahead of that list's entries. Each following (False, False) call supplies the index
            ' argument for one SetComboBoxData entry, so each entry's index depends on the order
            ' of these calls.
            IncrementComboIndex(True, True)
            ' Each combo entry pairs a display label with a shorter value string; here the values
            ' are "tcp", "udp" and "both" for the -p option.
            SetComboBoxData(aMyCommandItem.ComboBoxItems, "TCP (default)", "tcp", IncrementComboIndex(False, False))
            SetComboBoxData(aMyCommandItem.ComboBoxItems, "UDP", "udp", IncrementComboIndex(False, False))
            SetComboBoxData(aMyCommandItem.ComboBoxItems, "BOTH", "both", IncrementComboIndex(False, False))
            aMyCommandItem.AutoQuote = True
            aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aMyCommandItem.SyntaxPosition = currentSyntaxPosition

            ReDim Preserve .Item(anIndex)
            .Item(anIndex) = aMyCommandItem

            aMyCommandItem = InitializeMyCommandItem()
            anIndex += 1
            currentSyntaxPosition += 1

            aMyCommandItem.Index = anIndex
            aMyCommandItem.DisplayName = "end point type"
            ' This entry has no Switch of its own; its combo values are the switch strings -e, -r
            ' and -o. It is the only entry here with ForceTextValueColorToSwitchColor set.
            aMyCommandItem.ForceTextValueColorToSwitchColor = True
            aMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(aMyCommandItem.ComboBoxItems, "single port (1-65535)", "-e", IncrementComboIndex(False, False))
            SetComboBoxData(aMyCommandItem.ComboBoxItems, "range of ports (start:end)", "-r", IncrementComboIndex(False, False))
            SetComboBoxData(aMyCommandItem.ComboBoxItems, "range of ports in an order (x,y,z)", "-o", IncrementComboIndex(False, False))
            aMyCommandItem.AutoQuote = True
            aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aMyCommandItem.SyntaxPosition = currentSyntaxPosition

            ReDim Preserve .Item(anIndex)
            .Item(anIndex) = aMyCommandItem

            aMyCommandItem = InitializeMyCommandItem()
            anIndex += 1
            currentSyntaxPosition += 1

            aMyCommandItem.Index = anIndex
            aMyCommandItem.DisplayName = "endpoint(s)"
            ' This is the only entry here with a DependencyPolicies string. The text before the ^
            ' matches the end point type entry's display name apart from capitals. This entry has
            ' no Switch and sits one syntax position after that entry.
            aMyCommandItem.DependencyPolicies = "End point Type^13~24"
            aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
            aMyCommandItem.AutoQuote = True
            aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aMyCommandItem.SyntaxPosition = currentSyntaxPosition

            ReDim Preserve .Item(anIndex)
            .Item(anIndex) = aMyCommandItem

            aMyCommandItem = InitializeMyCommandItem()
            anIndex += 1
            currentSyntaxPosition += 1

            aMyCommandItem.Index = anIndex
            aMyCommandItem.DisplayName = "log file name"
            aMyCommandItem.Switch = "-l"
            aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
            ' The log file entry is the only one here with a browse dialog, of the FileSave kind.
            aMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
            aMyCommandItem.AutoQuote = True
            aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aMyCommandItem.SyntaxPosition = currentSyntaxPosition

            ReDim Preserve .Item(anIndex)
            .Item(anIndex) = aMyCommandItem

            aMyCommandItem = InitializeMyCommandItem()
            anIndex += 1
            currentSyntaxPosition += 1

            aMyCommandItem.Index = anIndex
            aMyCommandItem.DisplayName = "slow link delay"
            aMyCommandItem.Switch = "-s"
            ' The -s, -i and -q entries are check boxes without AutoQuote, unlike the text and
            ' combo entries above.
            aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
            aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aMyCommandItem.SyntaxPosition = currentSyntaxPosition

            ReDim Preserve .Item(anIndex)
            .Item(anIndex) = aMyCommandItem

            aMyCommandItem = InitializeMyCommandItem()
            anIndex += 1
            currentSyntaxPosition += 1

            aMyCommandItem.Index = anIndex
            aMyCommandItem.DisplayName = "by-pass default IP address-to- name lookup"
            aMyCommandItem.Switch = "-i"
            aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
            aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aMyCommandItem.SyntaxPosition = currentSyntaxPosition

            ReDim Preserve .Item(anIndex)
            .Item(anIndex) = aMyCommandItem

            aMyCommandItem = InitializeMyCommandItem()
            anIndex += 1
            currentSyntaxPosition += 1

            aMyCommandItem.Index = anIndex
            aMyCommandItem.DisplayName = "quiet operation/ run without output"
            aMyCommandItem.Switch = "-q"
            aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
            aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            aMyCommandItem.SyntaxPosition = currentSyntaxPosition

            ReDim Preserve .Item(anIndex)
            .Item(anIndex) = aMyCommandItem

            ' Help is built with New instead of InitializeMyCommandItem, and its "?" switch is set
            ' without an InputControlType.
            aMyCommandItem = New MyCommandItem
            anIndex += 1
            currentSyntaxPosition += 1

            aMyCommandItem.Index = anIndex
            aMyCommandItem.DisplayName = "Help"
            aMyCommandItem.Switch = "?"
            aMyCommandItem.ExecuteOnDBLClick = True
            aMyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            aMyCommandItem.IsHelpItem = True
            aMyCommandItem.SyntaxPosition = currentSyntaxPosition

            ReDim Preserve .Item(anIndex)
            .Item(anIndex) = aMyCommandItem

            ' Count comes from the final index, 8 + 1 = 9, so it stays equal to the array length
            ' when entries above are added or removed.
            .Count = anIndex + 1
        End With
    End Function
End Module
