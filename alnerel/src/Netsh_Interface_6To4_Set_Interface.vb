''' <summary>
''' Builds the end-of-branch prompt for setting a 6to4 interface: a shared interface-name item, a
''' routing= combo with Yes, No and Default options, and a help item last. Syntax positions start
''' from 5 and rise by one per item, giving 6, 7 and 8.
''' </summary>
Module Netsh_Interface_6To4_Set_Interface
  
  Public Function InitializeNetshInterface6To4SetInterfaceData() As MyCommandItemCollection
    Dim mci As New MyCommandItemCollection
    mci.ExtractDataOfSelectedItemOnly = False
    mci.IsEndOfBranch = True ' This command prompt has no subcommand maneuvring, the last (or confined) command prompt
    mci.CurrentlySelectedItemIndex = -1

    Dim mi As New MyCommandItem
    Dim i As Integer = -1
    Dim synPos As Integer = 5
    'i starts with zero
    i += 1
    synPos += 1
    ReDim Preserve mci.Item(i)
    ' The interface-name item comes from a shared initializer, so its Index and SyntaxPosition are
    ' overwritten right after to fit this prompt's order: index 0 at position 6.
    mci.Item(i) = _Netsh_InterfaceName_Shared_Switch.InitializeNesthInterfaceNameSharedSwitchData()
    mci.Item(i).Index = i
    mci.Item(i).SyntaxPosition = synPos

    'Routing
    mi = InitializeMyCommandItem()
    i += 1
    synPos += 1
    mi.Index = i
    mi.DisplayName = "Act As Router"
    mi.Switch = "routing="
    mi.InputControlType = InputControlTypeEnum.TextAndComboBox

    ' The three slots, Count 3 and the three DisplayName/Switch pairs below must stay in step.
    ReDim mi.ComboBoxItems.Item(0 To 2)
    mi.ComboBoxItems.Count = 3
    IncrementComboIndex(True, True)

    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Yes"
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"

    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "No"
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"

    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Default"
    mi.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "default"

    mi.ConcatenateTextValueToPrevText = True
    mi.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    mi.SyntaxPosition = synPos
    ' The routing item takes index 1 and position 7; the help item follows at index 2 and position
    ' 8.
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


    ' Three items leave i at 2, so Count is 3.
    mci.Count = i + 1
    Return mci
  End Function
End Module
