''' <summary>
''' Defines the argument list shown under the Lodctr root entry: a file item, an operation chooser,
''' three value items and a help item, each appended to a MyCommandItemCollection at the next index.
''' The Operation combo box supplies switches such as /s: or /t:, and the value items name those
''' switches in DependencyPolicies, which ties each value field to the operations that use it. The
''' file item and Operation name each other in both DependencyPolicies and ExclusiveList, so their
''' DisplayName strings must stay in step with those references.
''' </summary>
Module LodCounter
    ''' <summary>
    ''' Returns six entries at indices 0 to 5 with Count 6 and syntax positions 2 to 7.
    ''' </summary>
    Function InitializeLodCounterData() As MyCommandItemCollection
        InitializeLodCounterData = Nothing
        With InitializeLodCounterData
            .ExtractDataOfSelectedItemOnly = False
            ' Marked as the end of a branch; none of its entries sets a SubCommandsCollection.
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim NewItem As New MyCommandItem
            Dim Counter As Integer = -1
            ' Starts at 1, the position the root entries use, and is raised before each entry, so
            ' INI File Name gets 2, Operation 3, and Help 7.
            Dim SyntaxPosition As Integer = 1
            '''''''''''''''''''''''''''''''''''''''''''
            NewItem = Functions.InitializeMyCommandItem()
            Counter += 1
            SyntaxPosition += 1
            NewItem.Index = Counter
            NewItem.DisplayName = "INI File Name"
            NewItem.BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileOpen
            NewItem.FileFilterString = "Initialization files(*.ini)|*.ini"
            ' DependencyPolicies names the Operation entry by its DisplayName, and ExclusiveList
            ' wraps that same name in dashes; Operation points back at this entry the same way, so
            ' renaming either one means editing both strings.
            NewItem.DependencyPolicies = "Operation^14~13"
            NewItem.ExclusiveList = "-Operation-"
            NewItem.InputControlType = InputControlTypeEnum.TextBox
            NewItem.AutoQuote = True
            NewItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            NewItem.SyntaxPosition = SyntaxPosition
            ReDim Preserve .Item(Counter)
            .Item(Counter) = NewItem
            '''''''''''''''''''''''''''''''''''''''''''
            NewItem = Functions.InitializeMyCommandItem()
            Counter += 1
            SyntaxPosition += 1
            NewItem.Index = Counter
            NewItem.DisplayName = "Operation"
            NewItem.DependencyPolicies = "INI File Name^14~13"
            NewItem.ExclusiveList = "-INI File Name-"
            NewItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            ' Count 9 must match the nine slots that ReDim Item(8) creates, indices 0 to 8; adding
            ' a switch means raising both numbers together.
            NewItem.ComboBoxItems.Count = 9
            ReDim NewItem.ComboBoxItems.Item(8)
            NewItem.ComboBoxItems.Item(0).DisplayName = "Disable performance counter service"
            NewItem.ComboBoxItems.Item(0).Switch = "/d:"
            NewItem.ComboBoxItems.Item(1).DisplayName = "Enable performance counter service"
            NewItem.ComboBoxItems.Item(1).Switch = "/e:"
            NewItem.ComboBoxItems.Item(2).DisplayName = "Install Windows Vista performance counter provider definition XML file"
            NewItem.ComboBoxItems.Item(2).Switch = "/m:"
            NewItem.ComboBoxItems.Item(3).DisplayName = "Query all performance counter service information"
            ' /q and /r, unlike /q: and /r:, appear in no value entry's DependencyPolicies, so no
            ' value field here depends on them.
            NewItem.ComboBoxItems.Item(3).Switch = "/q"
            NewItem.ComboBoxItems.Item(4).DisplayName = "Query specific performance counter service information"
            NewItem.ComboBoxItems.Item(4).Switch = "/q:"
            NewItem.ComboBoxItems.Item(5).DisplayName = "Restore perf registry strings and info from file"
            NewItem.ComboBoxItems.Item(5).Switch = "/r:"
            NewItem.ComboBoxItems.Item(6).DisplayName = "Rebuild perf registry strings and info from scratch"
            NewItem.ComboBoxItems.Item(6).Switch = "/r"
            NewItem.ComboBoxItems.Item(7).DisplayName = "Save current perf registry strings and info to file"
            NewItem.ComboBoxItems.Item(7).Switch = "/s:"
            NewItem.ComboBoxItems.Item(8).DisplayName = "Set performance counter service as trusted"
            NewItem.ComboBoxItems.Item(8).Switch = "/t:"
            NewItem.ForceTextValueColorToSwitchColor = True
            NewItem.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            NewItem.SyntaxPosition = SyntaxPosition
            ReDim Preserve .Item(Counter)
            .Item(Counter) = NewItem
            '''''''''''''''''''''''''''''''''''''''''''
            NewItem = Functions.InitializeMyCommandItem()
            Counter += 1
            SyntaxPosition += 1
            NewItem.Index = Counter
            NewItem.DisplayName = "Backup File Name"
            ' Lists /s: and /r:, the switches of combo slots 7 and 5, as comma-separated parts
            ' that each carry the same ^13~24 suffix used by the other value entries.
            NewItem.DependencyPolicies = "/s:^13~24,/r:^13~24"
            NewItem.BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileOpen
            NewItem.InputControlType = InputControlTypeEnum.TextBox
            NewItem.AutoQuote = True
            ' Set on all three value entries, each of which depends only on switches that end in a
            ' colon.
            NewItem.ConcatenateTextValueToPrevText = True
            NewItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            NewItem.SyntaxPosition = SyntaxPosition
            ReDim Preserve .Item(Counter)
            .Item(Counter) = NewItem
            '''''''''''''''''''''''''''''''''''''''''''
            NewItem = Functions.InitializeMyCommandItem()
            Counter += 1
            SyntaxPosition += 1
            NewItem.Index = Counter
            NewItem.DisplayName = "Service Name"
            ' Four operations share this field: /t:, /e:, /d: and /q:, from combo slots 8, 1, 0
            ' and 4.
            NewItem.DependencyPolicies = "/t:^13~24,/e:^13~24,/d:^13~24,/q:^13~24"
            NewItem.InputControlType = InputControlTypeEnum.TextBox
            NewItem.AutoQuote = True
            NewItem.ConcatenateTextValueToPrevText = True
            NewItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            NewItem.SyntaxPosition = SyntaxPosition
            ReDim Preserve .Item(Counter)
            .Item(Counter) = NewItem
            '''''''''''''''''''''''''''''''''''''''''''
            NewItem = Functions.InitializeMyCommandItem()
            Counter += 1
            SyntaxPosition += 1
            NewItem.Index = Counter
            NewItem.DisplayName = "Counter Manifest"
            NewItem.DependencyPolicies = "/m:^13~24"
            NewItem.InputControlType = InputControlTypeEnum.TextBox
            NewItem.AutoQuote = True
            NewItem.ConcatenateTextValueToPrevText = True
            NewItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            NewItem.SyntaxPosition = SyntaxPosition
            ReDim Preserve .Item(Counter)
            .Item(Counter) = NewItem
            '''''''''''''''''''''''''''''''''''''''''''
            NewItem = New MyCommandItem
            Counter += 1
            SyntaxPosition += 1
            NewItem.Index = Counter
            NewItem.DisplayName = "Help"
            NewItem.Switch = "/?"
            NewItem.ExecuteOnDBLClick = True
            NewItem.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
            NewItem.IsHelpItem = True
            NewItem.SyntaxPosition = SyntaxPosition
            ReDim Preserve .Item(Counter)
            .Item(Counter) = NewItem
            '''''''''''''''''''''''''''''''''''''''''''
            .Count = Counter + 1
        End With
    End Function
End Module
