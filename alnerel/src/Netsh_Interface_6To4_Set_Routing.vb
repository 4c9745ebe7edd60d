''' <summary>
''' Builds the end-of-branch prompt for setting 6to4 routing: two required combo-backed parameters,
''' routing= and sitelocals=, followed by a help item. Each parameter's DependencyPolicies names the
''' other's switch, so the pair is linked in both directions. Routing offers Enabled, Disabled,
''' Automatic and Default; sitelocals offers Enabled, Disabled and Default. Syntax positions run 6,
''' 7 and 8 from a start of 5.
''' </summary>
Module Netsh_Interface_6To4_Set_Routing
  
  Public Function InitializeNetshInterface6To4SetRoutingData() As MyCommandItemCollection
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
    mi.DisplayName = "Routing State"
    mi.Switch = "routing="
    ' This names sitelocals=, and the sitelocals item below names routing= in turn. Renaming
    ' either switch means changing the other item's policy string as well.
    mi.DependencyPolicies = "sitelocals=^14~0"

    mi.InputControlType = InputControlTypeEnum.TextAndComboBox
    mi.IsRequired = True

    ' The four slots and Count 4 match the four pairs below, including the Default pair after the
    ' comment.
    ReDim mi.ComboBoxItems.Item(0 To 3)
    mi.ComboBoxItems.Count = 4
    IncrementComboIndex(True, True)
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Automatic"
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "automatic"

    'Default doesn't seem to be listed for all the commands (i.e., to restore to default)
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Default"
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "default"


    mi.ConcatenateTextValueToPrevText = True
    mi.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    mi.SyntaxPosition = synPos
    ReDim Preserve mci.Item(i)
    mci.Item(i) = mi

    ' i and synPos step before mi is reset, giving the sitelocals item index 1 and position 7.
    i += 1
    synPos += 1
    mi = InitializeMyCommandItem()
    mi.Index = i
    mi.DisplayName = "Use Site Local Addresses"
    mi.Switch = "sitelocals="
    mi.DependencyPolicies = "routing=^14~0"


    mi.InputControlType = InputControlTypeEnum.TextAndComboBox
    mi.IsRequired = True
    ' Three slots and Count 3 cover the Enabled, Disabled and Default pairs; unlike routing, no
    ' Automatic option is offered.
    ReDim mi.ComboBoxItems.Item(0 To 2)
    mi.ComboBoxItems.Count = 3
    IncrementComboIndex(True, True)
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"

    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Default"
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "default"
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


    ' Three items leave i at 2, so Count is 3, and the help item sits at position 8.
    mci.Count = i + 1
    Return mci
  End Function
End Module
