''' <summary>
''' Builds the item list for an NFS mount display command: a required display-type choice, a server
''' name and a help item. Unlike the fixed-base builders, it first raises the shared
''' globalNextSyntaxPosition_ counter and numbers its items after that value, so each call changes
''' the global seen by later builders.
''' </summary>
Module ShowMount
    Public Function InitializeShowMountData() As MyCommandItemCollection
        Dim myItem As New MyCommandItem
        Dim myData As New MyCommandItemCollection
        myData.ExtractDataOfSelectedItemOnly = False
        myData.IsEndOfBranch = True
        myData.CurrentlySelectedItemIndex = -1
        Dim i As Integer = -1
        ' The global rises by one per call, not by the item count; if it was 5 it becomes 6, and
        ' the three items get positions 7, 8 and 9.
        globalNextSyntaxPosition_ += 1 : Dim syntaxPosition As Integer = globalNextSyntaxPosition_

        'Dim's-----
        myItem = InitializeMyCommandItem()
        i += 1 : syntaxPosition += 1
        myItem.Index = i
        myItem.DisplayName = "type of display"
        myItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        myItem.IsRequired = True
        ' The item has no Switch of its own; the -e, -a and -d strings are attached to its combo
        ' entries instead.
        myItem.ForceTextValueColorToSwitchColor = True
        ' A call with True arguments comes first, and each SetComboBoxData call then receives the
        ' value of a further call with False arguments, so the three choices are registered in the
        ' order written.
        IncrementComboIndex(True, True)
        SetComboBoxData(myItem.ComboBoxItems, "Display all file systems exported on the server", "-e", IncrementComboIndex(False, False))
        SetComboBoxData(myItem.ComboBoxItems, " Display all NFS clients and the directories on the server each has mounted", "-a", IncrementComboIndex(False, False))
        SetComboBoxData(myItem.ComboBoxItems, "Display all directories on the server that are currently mounted by NFS clients", "-d", IncrementComboIndex(False, False))
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = syntaxPosition
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myItem

        myItem = InitializeMyCommandItem()
        i += 1 : syntaxPosition += 1
        myItem.Index = i
        myItem.DisplayName = "Server"
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.AutoQuote = True
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = syntaxPosition
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myItem

        'HELP-----------------------
        Dim myHelpItem As New MyCommandItem
        i += 1 : syntaxPosition += 1
        myHelpItem.Index = i
        myHelpItem.DisplayName = "Help"
        myHelpItem.Switch = "/?"
        myHelpItem.ExecuteOnDBLClick = True
        myHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        myHelpItem.IsHelpItem = True
        myHelpItem.SyntaxPosition = syntaxPosition
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myHelpItem

        ' Three items end at index 2, so Count is 3.
        myData.Count = i + 1
        Return myData
    End Function
End Module
