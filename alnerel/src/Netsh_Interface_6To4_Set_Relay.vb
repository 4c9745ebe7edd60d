''' <summary>
''' Builds the end-of-branch prompt for setting the 6to4 relay: three required parameters, name=,
''' state= and interval=, followed by a help item. Each parameter's DependencyPolicies lists the
''' other two switches, each with the same "^14~0" suffix, so the three reference one another. Name
''' and state are combo-backed and offer a Default option; interval is a plain text box. Syntax
''' positions run 6 through 9 from a start of 5.
''' </summary>
Module Netsh_Interface_6To4_Set_Relay
  
  Public Function InitializeNetshInterface6To4SetRelayData() As MyCommandItemCollection
    Dim mci As New MyCommandItemCollection
    mci.ExtractDataOfSelectedItemOnly = False
    mci.IsEndOfBranch = True ' This command prompt has no subcommand maneuvring, the last (or confined) command prompt
    mci.CurrentlySelectedItemIndex = -1

    Dim mi As New MyCommandItem
    Dim i As Integer = -1
    Dim synPos As Integer = 5

    mi = InitializeMyCommandItem()
    i += 1
    synPos += 1
    mi.Index = i
    mi.DisplayName = "Relay Name"
    mi.Switch = "name="

    'being required itself, it also requires the interval parameter
    mi.DependencyPolicies = "state=^14~0,interval=^14~0"

    mi.InputControlType = InputControlTypeEnum.TextAndComboBox
    mi.IsRequired = True

    ' Name offers a single combo option, so the array is sized 0 To 0 and Count is 1.
    ReDim mi.ComboBoxItems.Item(0 To 0)
    mi.ComboBoxItems.Count = 1
    IncrementComboIndex(True, True)

    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Default"
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "default"

    mi.ConcatenateTextValueToPrevText = True
    mi.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    mi.SyntaxPosition = synPos

    ReDim Preserve mci.Item(i)
    mci.Item(i) = mi


    ' Here i and synPos are stepped before mi is reset, the reverse of the first item's order. The
    ' result is the same: index 1 at position 7.
    i += 1
    synPos += 1
    mi = InitializeMyCommandItem()
    mi.Index = i
    mi.DisplayName = "State"
    mi.Switch = "state="
    'being required itself, it also requires the interval parameter
    mi.DependencyPolicies = "name=^14~0,interval=^14~0"
    mi.InputControlType = InputControlTypeEnum.TextAndComboBox
    mi.IsRequired = True
    ' The four options are Enabled, Disabled, Automatic and Default, so the array runs 0 To 3 and
    ' Count is 4.
    ReDim mi.ComboBoxItems.Item(0 To 3)
    mi.ComboBoxItems.Count = 4
    IncrementComboIndex(True, True)
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Automatic"
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "automatic"

    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Default"
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "default"

    mi.ConcatenateTextValueToPrevText = True
    mi.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    mi.SyntaxPosition = synPos

    ReDim Preserve mci.Item(i)
    mci.Item(i) = mi

    i += 1
    synPos += 1
    mi = InitializeMyCommandItem()
    mi.Index = i
    mi.DisplayName = "Resolution Interval (Minutes)"
    mi.Switch = "interval="

    ' Interval lists state and name, which completes the three-way set. Adding a parameter to this
    ' group would mean updating every one of these lists.
    mi.DependencyPolicies = "state=^14~0,name=^14~0"

    ' Interval is a plain text box, so no ComboBoxItems are sized for it.
    mi.InputControlType = InputControlTypeEnum.TextBox
    mi.IsRequired = True

    mi.ConcatenateTextValueToPrevText = True
    mi.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    mi.SyntaxPosition = synPos
    ReDim Preserve mci.Item(i)
    mci.Item(i) = mi



    'now add the help item always as the last element 
    Dim hempty As New MyCommandItem
    i += 1
    synPos += 1
    hempty.Index = i
    hempty.DisplayName = "Help"
    hempty.Switch = "?"
    hempty.ExecuteOnDBLClick = True
    hempty.PermanentBgColor = globalHelpItemBackgroundColoR_
    hempty.IsHelpItem = True
    hempty.SyntaxPosition = synPos

    ReDim Preserve mci.Item(i)
    mci.Item(i) = hempty


    ' Four items leave i at 3, so Count is 4, and the help item sits at position 9.
    mci.Count = i + 1
    Return mci
  End Function
End Module
