''' <summary>
''' Builds the switch list for the namespace subcommand: twelve entries covering progress and
''' verbose checkboxes, server and naming text boxes, content-provider fields, a namespace-type
''' chooser and two scheduling fields that depend on it. Its structure mirrors the multicast
''' builder, with the namespace-type chooser offering the same autocast and scheduledcast values.
''' Positions start from the shared globalNextSyntaxPosition_, raised here by 1, with a local copy
''' advancing for every entry including Help. Entries are appended by ReDim Preserve, with tmpCount
''' as both upper bound and Index.
''' </summary>
Module WdsUtil_New_Namespace

    Public Function InitializeWdsUtilNewNamespaceData() As MyCommandItemCollection

        Dim syntax_command_collection As New MyCommandItemCollection
        syntax_command_collection.ExtractDataOfSelectedItemOnly = False  'get all the data in the &combo collection
        syntax_command_collection.IsEndOfBranch = True ' this way it won't look else where for other combo collection data  even if present, like defined in binary data file
        syntax_command_collection.CurrentlySelectedItemIndex = -1

        ' Replaced by InitializeMyCommandItem before each entry except Help, which uses its own
        ' New value.
        Dim syntax_control_item As New MyCommandItem
        Dim tmpCount As Integer = -1

        globalNextSyntaxPosition_ += 1  'this one taken by 'WdsUtil' syntax and is at 1
        ' With the counter at 4 on entry it becomes 5. The checkboxes take the local copy to 7,
        ' then server 8, friendly name 9, description 10, namespace 11, content provider 12,
        ' config string 13, namespace type 14, time 15 and clients 16. Help gets 17.
        Dim tmpCurrentPosition As Integer = globalNextSyntaxPosition_
        '-----adding sub item command  --------
        syntax_control_item = InitializeMyCommandItem()
        tmpCount += 1
        ' Advanced even for this fixed-position entry, so positioned entries start three past the
        ' shared counter.
        tmpCurrentPosition += 1
        syntax_control_item.Index = tmpCount
        syntax_control_item.DisplayName = "Display progress status"
        syntax_control_item.Switch = "/progress"
        ' 65, 66 and 67 match the /progress, /verbose and /server: group indexes used by the other
        ' builders here.
        syntax_control_item.SharedValuesGroupIndex = 65
        syntax_control_item.InputControlType = InputControlTypeEnum.CheckBox
        syntax_control_item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' Fixed positions 2 and 3 keep progress and verbose in the same place in every subcommand.
        syntax_control_item.SyntaxPosition = 2
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount) = syntax_control_item      'set the structure

        '-----adding sub item command  --------
        syntax_control_item = InitializeMyCommandItem()
        tmpCount += 1
        tmpCurrentPosition += 1
        syntax_control_item.Index = tmpCount
        syntax_control_item.DisplayName = "Display verbose output"
        syntax_control_item.Switch = "/verbose"
        syntax_control_item.SharedValuesGroupIndex = 66
        syntax_control_item.InputControlType = InputControlTypeEnum.CheckBox
        syntax_control_item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        syntax_control_item.SyntaxPosition = 3
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount) = syntax_control_item      'set the structure

        '-----adding sub item command  --------
        syntax_control_item = InitializeMyCommandItem()
        tmpCount += 1
        tmpCurrentPosition += 1
        syntax_control_item.Index = tmpCount
        syntax_control_item.DisplayName = "Server name "
        syntax_control_item.Switch = "/server:"
        ' Server name is optional, as in the other builders.
        syntax_control_item.SharedValuesGroupIndex = 67
        syntax_control_item.InputControlType = InputControlTypeEnum.TextBox
        syntax_control_item.AutoQuote = True
        syntax_control_item.ConcatenateTextValueToPrevText = True
        syntax_control_item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        syntax_control_item.SyntaxPosition = tmpCurrentPosition
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount) = syntax_control_item      'set the structure 

        '-----adding sub item command  --------
        syntax_control_item = InitializeMyCommandItem()
        tmpCount += 1
        tmpCurrentPosition += 1
        syntax_control_item.Index = tmpCount
        syntax_control_item.DisplayName = "Friendly Name"
        syntax_control_item.Switch = "/friendlyname:"
        syntax_control_item.InputControlType = InputControlTypeEnum.TextBox
        syntax_control_item.IsRequired = True
        syntax_control_item.AutoQuote = True
        syntax_control_item.ConcatenateTextValueToPrevText = True
        syntax_control_item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        syntax_control_item.SyntaxPosition = tmpCurrentPosition
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount) = syntax_control_item      'set the structure 

        '-----adding sub item command  --------
        syntax_control_item = InitializeMyCommandItem()
        tmpCount += 1
        tmpCurrentPosition += 1
        syntax_control_item.Index = tmpCount
        syntax_control_item.DisplayName = "Description "
        syntax_control_item.Switch = "/description:"
        syntax_control_item.InputControlType = InputControlTypeEnum.TextBox
        syntax_control_item.AutoQuote = True
        syntax_control_item.ConcatenateTextValueToPrevText = True
        syntax_control_item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        syntax_control_item.SyntaxPosition = tmpCurrentPosition
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount) = syntax_control_item      'set the structure 

        '-----adding sub item command  --------
        syntax_control_item = InitializeMyCommandItem()
        tmpCount += 1
        tmpCurrentPosition += 1
        syntax_control_item.Index = tmpCount
        syntax_control_item.DisplayName = "Namespace name"
        syntax_control_item.Switch = "/namespace:"
        syntax_control_item.InputControlType = InputControlTypeEnum.TextBox
        ' Friendly name, namespace name, content provider and namespace type are the required
        ' entries in this list.
        syntax_control_item.IsRequired = True
        syntax_control_item.AutoQuote = True
        syntax_control_item.ConcatenateTextValueToPrevText = True
        syntax_control_item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        syntax_control_item.SyntaxPosition = tmpCurrentPosition
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount) = syntax_control_item      'set the structure 

        '-----adding sub item command  --------
        syntax_control_item = InitializeMyCommandItem()
        tmpCount += 1
        tmpCurrentPosition += 1
        syntax_control_item.Index = tmpCount
        syntax_control_item.DisplayName = "Content Provider name"
        syntax_control_item.Switch = "/contentprovider:"
        syntax_control_item.InputControlType = InputControlTypeEnum.TextBox
        syntax_control_item.IsRequired = True
        syntax_control_item.AutoQuote = True
        syntax_control_item.ConcatenateTextValueToPrevText = True
        syntax_control_item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        syntax_control_item.SyntaxPosition = tmpCurrentPosition
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount) = syntax_control_item      'set the structure 

        '-----adding sub item command  --------
        syntax_control_item = InitializeMyCommandItem()
        tmpCount += 1
        tmpCurrentPosition += 1
        syntax_control_item.Index = tmpCount
        syntax_control_item.DisplayName = "Content Provider Configuration String"
        syntax_control_item.Switch = "/configstring:"
        ' The configuration string is optional and quoted like the other text entries.
        syntax_control_item.InputControlType = InputControlTypeEnum.TextBox
        syntax_control_item.AutoQuote = True
        syntax_control_item.ConcatenateTextValueToPrevText = True
        syntax_control_item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        syntax_control_item.SyntaxPosition = tmpCurrentPosition
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount) = syntax_control_item      'set the structure 

        '-----adding sub item command  --------
        syntax_control_item = InitializeMyCommandItem()
        tmpCount += 1
        tmpCurrentPosition += 1
        syntax_control_item.Index = tmpCount
        syntax_control_item.DisplayName = "Namespace Type"
        syntax_control_item.Switch = "/namespacetype:"
        ' A combined text and combo entry, required, with no AutoQuote.
        syntax_control_item.InputControlType = InputControlTypeEnum.TextAndComboBox
        syntax_control_item.IsRequired = True
        ' Called first with its result discarded, so its effect comes before the index calls that
        ' follow.
        IncrementComboIndex(True, True)
        ' The same two entries as the multicast builder's transmission type; the scheduledcast
        ' value is the one the /time: and /clients: policies below name.
        SetComboBoxData(syntax_control_item.ComboBoxItems, "Auto Casting", "autocast", IncrementComboIndex(False, False))
        SetComboBoxData(syntax_control_item.ComboBoxItems, "Scheduled Casting", "scheduledcast", IncrementComboIndex(False, False))
        syntax_control_item.ConcatenateTextValueToPrevText = True
        syntax_control_item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        syntax_control_item.SyntaxPosition = tmpCurrentPosition
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount) = syntax_control_item      'set the structure 

        '-----adding sub item command  --------
        syntax_control_item = InitializeMyCommandItem()
        tmpCount += 1
        tmpCurrentPosition += 1
        syntax_control_item.Index = tmpCount
        syntax_control_item.DisplayName = "namespace starting time (YYYY/MM/DD:hh:mm)"
        syntax_control_item.Switch = "/time:"
        ' The policy quotes the /namespacetype: switch and the scheduledcast value verbatim, so
        ' renaming either means updating this string and the one in the /clients: entry.
        syntax_control_item.DependencyPolicies = "/namespacetype:scheduledcast^1~2"
        syntax_control_item.InputControlType = InputControlTypeEnum.TextBox
        syntax_control_item.AutoQuote = True
        syntax_control_item.ConcatenateTextValueToPrevText = True
        syntax_control_item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        syntax_control_item.SyntaxPosition = tmpCurrentPosition
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount) = syntax_control_item      'set the structure 

        '-----adding sub item command  --------
        syntax_control_item = InitializeMyCommandItem()
        tmpCount += 1
        tmpCurrentPosition += 1
        syntax_control_item.Index = tmpCount
        syntax_control_item.DisplayName = "Number of clients to wait for before starting"
        syntax_control_item.Switch = "/clients:"
        ' Same dependency as the /time: entry above.
        syntax_control_item.DependencyPolicies = "/namespacetype:scheduledcast^1~2"
        syntax_control_item.InputControlType = InputControlTypeEnum.TextBox
        syntax_control_item.AutoQuote = True
        syntax_control_item.ConcatenateTextValueToPrevText = True
        syntax_control_item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        syntax_control_item.SyntaxPosition = tmpCurrentPosition
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount) = syntax_control_item      'set the structure 


        '-----adding sub item command  --------
        Dim syntax_help_item As New MyCommandItem
        tmpCount += 1
        ' Help gets its own position here (17 in the example above) instead of sharing the
        ' previous entry's.
        tmpCurrentPosition += 1
        syntax_help_item.Index = tmpCount
        syntax_help_item.DisplayName = "Help"
        syntax_help_item.Switch = "/?"
        syntax_help_item.ExecuteOnDBLClick = True
        syntax_help_item.PermanentBgColor = globalHelpItemBackgroundColoR_
        syntax_help_item.IsHelpItem = True
        syntax_help_item.SyntaxPosition = tmpCurrentPosition
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount) = syntax_help_item      'set the structure 

        ' Count = 11 + 1 = 12 entries.
        syntax_command_collection.Count = tmpCount + 1
        Return syntax_command_collection
    End Function
End Module
