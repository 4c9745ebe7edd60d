' Builds the fixed option trees for two console commands, mode and msiexec, as
' MyCommandItemCollection objects. Each item carries its display text, its switch text, an input
' control type and any grouping rules. Each builder grows its collection's Item array one slot at
' a time with ReDim Preserve, sets each item's Index to its slot, and sets Count to the last index
' plus one before returning. All builders use the shared global counter globalNextSyntaxPosition_
' to assign SyntaxPosition values, and InitializeModeData resets that counter before it calls each
' branch builder. The leaf collections set IsEndOfBranch, while the mode top level sets
' ExtractDataOfSelectedItemOnly to True instead.
Option Explicit On

Imports System
Imports System.Math

Module Mode_TypematicRate

  ''' <summary>
  ''' Returns the two mode con: keyboard options as a leaf collection of text boxes at consecutive
  ''' SyntaxPositions, each naming the other in its DependencyPolicies string.
  ''' </summary>
  Public Function InitializeModeTypematicRateData() As MyCommandItemCollection

    Dim theData As New MyCommandItemCollection
    Dim theCommandItem As New MyCommandItem
    With theData
      ' Set to False here, the opposite of the mode top level, which holds alternative branches
      ' and sets it to True.
      .ExtractDataOfSelectedItemOnly = False
      .IsEndOfBranch = True
      ' -1 means no item starts selected; a valid selection runs from 0 to Count - 1.
      .CurrentlySelectedItemIndex = -1
    End With

    'must be incremented before use
    Dim index As Integer = -1
    ' Bumps the shared counter once and uses it as the base. Items then add to a local copy, so
    ' the global ends one above its entry value, not at the last item's position. For example,
    ' entering with 10, the global becomes 11, rate= gets 12 and delay= gets 13.
    globalNextSyntaxPosition_ += 1
    Dim currentSyntaxBarrierPosition As Integer = globalNextSyntaxPosition_

    'rate=
    theCommandItem = InitializeMyCommandItem()
    ' Both counters advance before the item is filled, which is why index starts at -1: the first
    ' item lands in slot 0 with base + 1.
    index += 1 : currentSyntaxBarrierPosition += 1
    With theCommandItem
      .Index = index
      .DisplayName = "rate at which a character is repeated when the down key is held"
      .Switch = "rate="
      ' rate= and delay= each name the other in DependencyPolicies, so changing either switch text
      ' means updating the partner's rule string too.
      .DependencyPolicies = "delay=^3~0"
      .InputControlType = InputControlTypeEnum.TextBox
      .AutoQuote = True
      .ConcatenateTextValueToPrevText = True
      .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = currentSyntaxBarrierPosition
    End With
    ' ReDim Preserve grows the array to exactly index + 1 slots and keeps the earlier items;
    ' without it the assignment below would fall outside the array.
    ReDim Preserve theData.Item(index)
    theData.Item(index) = theCommandItem

    'delay=
    theCommandItem = InitializeMyCommandItem()
    index += 1 : currentSyntaxBarrierPosition += 1
    With theCommandItem
      .Index = index
      .DisplayName = "time that will elapse after pressing and holding down a key before character output repeats"
      .Switch = "delay="
      ' Mirror of the rule on rate= above, pointing back at it.
      .DependencyPolicies = "rate=^3~0"
      .InputControlType = InputControlTypeEnum.TextBox
      .AutoQuote = True
      .ConcatenateTextValueToPrevText = True
      .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = currentSyntaxBarrierPosition
    End With
    ReDim Preserve theData.Item(index)
    theData.Item(index) = theCommandItem

    ' Count comes from the last used slot: two items end at index 1, so Count is 2.
    theData.Count = index + 1
    Return theData
  End Function

End Module

Module Mode

  ''' <summary>
  ''' Builds the top level of the mode command: seven alternative entries, six with their own
  ''' subcommand collection plus a help item, all at one shared SyntaxPosition.
  ''' </summary>
  Public Function InitializeModeData() As MyCommandItemCollection

    Dim theData As New MyCommandItemCollection
    ' True only at this level, where each item is a whole branch, unlike the leaf collections,
    ' which set it to False.
    theData.ExtractDataOfSelectedItemOnly = True
    theData.CurrentlySelectedItemIndex = -1

    'must be incremented before use
    Dim index As Integer = -1
    Dim currentSyntaxBarrierPosition As Integer

    '=================================================================
    currentSyntaxBarrierPosition = globalNextSyntaxPosition_ + 1
    index += 1
    ' Sets the shared counter to the barrier before the branch builder runs, so numbering inside
    ' the branch starts from here. With the barrier at 6, InitializeModeTypematicRateData raises
    ' the global to 7 and numbers rate= 8 and delay= 9.
    globalNextSyntaxPosition_ = currentSyntaxBarrierPosition
    ' Unlike the leaf builders, items here are filled in place inside the array slot rather than
    ' built in a separate variable and copied in.
    ReDim Preserve theData.Item(index)
    With theData.Item(index)
      .DisplayName = "serial port config"
      .FullName = ""
      .Description = "configure a serial communications port"
      .SyntaxPosition = currentSyntaxBarrierPosition
      .Switch = ""
      .Index = index
      ' The branch builder runs as the last step of the With block, after the global has been set
      ' above.
      .SubCommandsCollection = InitializeModeSerialPortConfigData()
    End With

    '=================================================================
    index += 1
    ' Resets the global to the barrier again before this branch's builder, so how far the previous
    ' branch pushed the counter does not shift this branch's numbering.
    globalNextSyntaxPosition_ = currentSyntaxBarrierPosition
    ReDim Preserve theData.Item(index)
    With theData.Item(index)
      .DisplayName = "device status"
      .FullName = ""
      .Description = "display the status of all devices or of a single device"
      .SyntaxPosition = currentSyntaxBarrierPosition
      .Switch = ""
      .Index = index
      ' Set on device status, code page, display mode, typematic rate and help, but not on serial
      ' port config or redirect printing.
      .ExecuteOnDBLClick = True
      .SubCommandsCollection = InitializeModeDeviceStatusData()
    End With

    '=================================================================
    index += 1
    ' Same reset as above, repeated before every branch builder call.
    globalNextSyntaxPosition_ = currentSyntaxBarrierPosition
    ReDim Preserve theData.Item(index)
    With theData.Item(index)
      .DisplayName = "redirect printing"
      .FullName = ""
      .Description = "redirect output from a parallel port to a serial communications port"
      .SyntaxPosition = currentSyntaxBarrierPosition
      .Switch = ""
      .Index = index
      .SubCommandsCollection = InitializeModeRedirectPrintingData()
    End With

    '=================================================================
    index += 1
    globalNextSyntaxPosition_ = currentSyntaxBarrierPosition
    ReDim Preserve theData.Item(index)
    With theData.Item(index)
      .DisplayName = "code page cnfg"
      .FullName = ""
      .Description = "select, refresh, or display the numbers of the code pages for the console"
      .SyntaxPosition = currentSyntaxBarrierPosition
      ' This branch and the two below carry fixed switch text, whereas the first three branches
      ' leave Switch empty.
      .Switch = "con: cp"
      .Index = index
      .ExecuteOnDBLClick = True
      .SubCommandsCollection = InitializeModeCodePageConfigData()
    End With

    '=================================================================
    index += 1
    globalNextSyntaxPosition_ = currentSyntaxBarrierPosition
    ReDim Preserve theData.Item(index)
    With theData.Item(index)
      .DisplayName = "display mode"
      .FullName = ""
      .Description = "change the size of the command prompt screen buffer"
      .SyntaxPosition = currentSyntaxBarrierPosition
      .Switch = "con:"
      .Index = index
      .ExecuteOnDBLClick = True
      .SubCommandsCollection = InitializeModeDisplayModeData()
    End With

    '=================================================================
    index += 1
    globalNextSyntaxPosition_ = currentSyntaxBarrierPosition
    ReDim Preserve theData.Item(index)
    With theData.Item(index)
      .DisplayName = "typematic rate"
      .FullName = ""
      .Description = "set the keyboard typematic rate"
      .SyntaxPosition = currentSyntaxBarrierPosition
      ' Same con: switch as display mode; only the subcommand collections tell the two branches
      ' apart.
      .Switch = "con:"
      .Index = index
      .ExecuteOnDBLClick = True
      ' Runs the keyboard builder with the global just reset to the barrier, so rate= and delay=
      ' take barrier + 2 and barrier + 3.
      .SubCommandsCollection = InitializeModeTypematicRateData()
    End With


    '=================================================================
    index += 1
    ' The help item still resets the global for consistency, though it calls no branch builder.
    globalNextSyntaxPosition_ = currentSyntaxBarrierPosition
    ReDim Preserve theData.Item(index)
    With theData.Item(index)
      ' Help sets no FullName, Description or SubCommandsCollection and uses the /? switch of
      ' mode.
      .DisplayName = "Help"
      .SyntaxPosition = currentSyntaxBarrierPosition
      .Switch = "/?"
      .Index = index
      .ExecuteOnDBLClick = True
    End With

    ' Seven items end at index 6, so Count is 7.
    theData.Count = index + 1
    Return theData
  End Function

End Module

Module MSIExec

  ''' <summary>
  ''' Builds the flat list of msiexec options: mutually exclusive main actions, the arguments that
  ''' follow some of them, interface, restart and logging choices, and a help item. Each item sits
  ''' at its own consecutive SyntaxPosition.
  ''' </summary>
  Public Function InitializeMSIExecData() As MyCommandItemCollection

    Dim theData As New MyCommandItemCollection
    Dim theCommandItem As New MyCommandItem
    With theData
      .ExtractDataOfSelectedItemOnly = False
      .IsEndOfBranch = True
      .CurrentlySelectedItemIndex = -1
    End With

    'must be incremented before use
    Dim index As Integer = -1
    ' Same numbering as the keyboard builder: entering with 20, the global becomes 21 and the
    ' twenty items below take positions 22 through 41.
    globalNextSyntaxPosition_ += 1
    Dim currentSyntaxBarrierPosition As Integer = globalNextSyntaxPosition_

    '/i
    theCommandItem = InitializeMyCommandItem()
    index += 1 : currentSyntaxBarrierPosition += 1
    With theCommandItem
      .Index = index
      .DisplayName = "Install / configure product"
      .Switch = "/i"
      ' The eight main actions (/i, /a, /j, /x, /update, /uninstall, /f and the public property
      ' item) form one exclusive group, and each one's ExclusiveList names the other seven, each
      ' entry ended by a dash. Entries match the other item's Switch, or its DisplayName for the
      ' property item, which has no switch. Renaming either text, or adding an action, means
      ' editing all eight lists.
      .ExclusiveList = "/a-/j-/x-/update-/uninstall-/f-Set Public Property (Property = Property Value)-"
      .InputControlType = InputControlTypeEnum.TextBox
      ' FileOpen browsing with this filter string limits the picker to .msi files; the filter uses
      ' the usual description|pattern pair.
      .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
      .AutoQuote = True
      .FileFilterString = "Windows Installer package files (*.msi)|*.msi"
      .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = currentSyntaxBarrierPosition
    End With
    ReDim Preserve theData.Item(index)
    theData.Item(index) = theCommandItem

    '/a
    theCommandItem = InitializeMyCommandItem()
    index += 1 : currentSyntaxBarrierPosition += 1
    With theCommandItem
      .Index = index
      .DisplayName = "Administrative install (Install product on the network)"
      .Switch = "/a"
      .ExclusiveList = "/i-/j-/x-/update-/uninstall-/f-Set Public Property (Property = Property Value)-"
      .InputControlType = InputControlTypeEnum.TextBox
      .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
      .AutoQuote = True
      .FileFilterString = "Windows Installer package files (*.msi)|*.msi"
      .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = currentSyntaxBarrierPosition
    End With
    ReDim Preserve theData.Item(index)
    theData.Item(index) = theCommandItem

    '/j
    theCommandItem = InitializeMyCommandItem()
    index += 1 : currentSyntaxBarrierPosition += 1
    With theCommandItem
      .Index = index
      .DisplayName = "Advertise product"
      .Switch = "/j"
      .ExclusiveList = "/i-/a-/x-/update-/uninstall-/f-Set Public Property (Property = Property Value)-"
      .InputControlType = InputControlTypeEnum.ComboBox
      .AutoQuote = True
      ' IncrementComboIndex(True, True) is called once before the entries, and each (False, False)
      ' call's return value becomes the next entry's index; keep this order when adding entries.
      IncrementComboIndex(True, True)
      ' Each entry pairs visible text with the value written to the command line, here u or m.
      SetComboBoxData(.ComboBoxItems, "current user", "u", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "all users", "m", IncrementComboIndex(False, False))
      ' Joins the chosen letter to the switch, giving /ju or /jm as msiexec expects.
      .ConcatenateTextValueToPrevText = True
      .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = currentSyntaxBarrierPosition
    End With
    ReDim Preserve theData.Item(index)
    theData.Item(index) = theCommandItem

    '/j product.msi
    theCommandItem = InitializeMyCommandItem()
    index += 1 : currentSyntaxBarrierPosition += 1
    With theCommandItem
      .Index = index
      .DisplayName = "Product.msi file"
      ' This item has no Switch of its own and supplies the package path after /j; its rule refers
      ' to /j by that switch text, and /t and /g below carry the same rule.
      .DependencyPolicies = "/j^1~2"
      .InputControlType = InputControlTypeEnum.TextBox
      .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
      ' Marked required, since an advertise action without a package is incomplete.
      .IsRequired = True
      .AutoQuote = True
      .FileFilterString = "Windows Installer package files (*.msi)|*.msi"
      .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = currentSyntaxBarrierPosition
    End With
    ReDim Preserve theData.Item(index)
    theData.Item(index) = theCommandItem

    '/t
    theCommandItem = InitializeMyCommandItem()
    index += 1 : currentSyntaxBarrierPosition += 1
    With theCommandItem
      .Index = index
      .DisplayName = "Transform List"
      .Switch = "/t"
      ' Shares the /j rule string, so the transform list belongs to the advertise action.
      .DependencyPolicies = "/j^1~2"
      .InputControlType = InputControlTypeEnum.TextBox
      .AutoQuote = True
      .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = currentSyntaxBarrierPosition
    End With
    ReDim Preserve theData.Item(index)
    theData.Item(index) = theCommandItem

    '/g
    theCommandItem = InitializeMyCommandItem()
    index += 1 : currentSyntaxBarrierPosition += 1
    With theCommandItem
      .Index = index
      .DisplayName = "Language ID"
      .Switch = "/g"
      ' Same /j rule as the transform list.
      .DependencyPolicies = "/j^1~2"
      .InputControlType = InputControlTypeEnum.TextBox
      .AutoQuote = True
      .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = currentSyntaxBarrierPosition
    End With
    ReDim Preserve theData.Item(index)
    theData.Item(index) = theCommandItem

    '/x
    theCommandItem = InitializeMyCommandItem()
    index += 1 : currentSyntaxBarrierPosition += 1
    With theCommandItem
      .Index = index
      .DisplayName = "Uninstall product"
      .Switch = "/x"
      ' Uninstall browses for a package like /i and /a, with its own exclusion list.
      .ExclusiveList = "/i-/a-/j-/update-/uninstall-/f-Set Public Property (Property = Property Value)-"
      .InputControlType = InputControlTypeEnum.TextBox
      .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
      .AutoQuote = True
      .FileFilterString = "Windows Installer package files (*.msi)|*.msi"
      .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = currentSyntaxBarrierPosition
    End With
    ReDim Preserve theData.Item(index)
    theData.Item(index) = theCommandItem

    '/quiet
    theCommandItem = InitializeMyCommandItem()
    index += 1 : currentSyntaxBarrierPosition += 1
    With theCommandItem
      .Index = index
      .DisplayName = "Quiet mode (no user interaction)"
      .Switch = "/quiet"
      ' Plain check box: /quiet takes no value, so only the switch and the check state matter.
      .InputControlType = InputControlTypeEnum.CheckBox
      .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = currentSyntaxBarrierPosition
    End With
    ReDim Preserve theData.Item(index)
    theData.Item(index) = theCommandItem

    '/passive
    theCommandItem = InitializeMyCommandItem()
    index += 1 : currentSyntaxBarrierPosition += 1
    With theCommandItem
      .Index = index
      .DisplayName = "Unattended mode (progress bar only)"
      .Switch = "/passive"
      ' Also a value-free check box, like /quiet above.
      .InputControlType = InputControlTypeEnum.CheckBox
      .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = currentSyntaxBarrierPosition
    End With
    ReDim Preserve theData.Item(index)
    theData.Item(index) = theCommandItem

    '/q
    theCommandItem = InitializeMyCommandItem()
    index += 1 : currentSyntaxBarrierPosition += 1
    With theCommandItem
      .Index = index
      .DisplayName = "user interface level"
      .Switch = "/q"
      .InputControlType = InputControlTypeEnum.ComboBox
      .AutoQuote = True
      IncrementComboIndex(True, True)
      SetComboBoxData(.ComboBoxItems, "No UI", "n", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "Basic UI", "b", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "Reduced UI", "r", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "Full UI (default)", "f", IncrementComboIndex(False, False))
      ' Joined to /q, so the result reads /qn, /qb, /qr or /qf.
      .ConcatenateTextValueToPrevText = True
      .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = currentSyntaxBarrierPosition
    End With
    ReDim Preserve theData.Item(index)
    theData.Item(index) = theCommandItem

    '/norestart prompt,...
    theCommandItem = InitializeMyCommandItem()
    ' This item has no Switch: each entry's value is a complete restart switch, so picking one
    ' entry writes that switch itself, and only one of the three can be chosen.
    index += 1 : currentSyntaxBarrierPosition += 1
    With theCommandItem
      .Index = index
      .DisplayName = "restarting"
      ' Also set on /l and /f, where the entry value is likewise a switch or part of one.
      .ForceTextValueColorToSwitchColor = True
      .InputControlType = InputControlTypeEnum.ComboBox
      .AutoQuote = True
      IncrementComboIndex(True, True)
      SetComboBoxData(.ComboBoxItems, "Do not restart after the installation is complete", "/norestart", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "Prompt for restart if necessary", "/promptrestart", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "Always restart the computer after installation", "/forcerestart", IncrementComboIndex(False, False))
      .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = currentSyntaxBarrierPosition
    End With
    ReDim Preserve theData.Item(index)
    theData.Item(index) = theCommandItem

    '/l
    theCommandItem = InitializeMyCommandItem()
    index += 1 : currentSyntaxBarrierPosition += 1
    With theCommandItem
      .Index = index
      .DisplayName = "logging"
      .Switch = "/l"
      .ForceTextValueColorToSwitchColor = True
      .InputControlType = InputControlTypeEnum.ComboBox
      .AutoQuote = True
      ' Fifteen logging letters and modifiers, reset and indexed by the same IncrementComboIndex
      ' pattern as the other combos.
      IncrementComboIndex(True, True)
      SetComboBoxData(.ComboBoxItems, "Status messages", "i", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "Nonfatal warnings", "w", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "All error messages", "e", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "Start up of actions", "a", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "Action-specific records", "r", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "User requests", "u", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "Initial UI parameters", "c", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "Out-of-memory or fatal exit information", "m", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "Out-of-disk-space messages", "o", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "Terminal properties", "p", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "Verbose output", "v", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "Extra debugging information", "x", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "Append to existing log file", "+", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "Flush each line to the log", "!", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "Log all information, except for v and x options", "*", IncrementComboIndex(False, False))
      ' Joined to /l, forming values such as /lv or /l*.
      .ConcatenateTextValueToPrevText = True
      .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = currentSyntaxBarrierPosition
    End With
    ReDim Preserve theData.Item(index)
    theData.Item(index) = theCommandItem

    '/l logfile.txt
    theCommandItem = InitializeMyCommandItem()
    index += 1 : currentSyntaxBarrierPosition += 1
    With theCommandItem
      .Index = index
      .DisplayName = "Log File"
      ' This is the log path that follows /l, tied to it by the same kind of rule string the /j
      ' arguments use.
      .DependencyPolicies = "/l^1~2"
      .InputControlType = InputControlTypeEnum.TextBox
      ' FileSave browsing, because the log is written rather than read.
      .BrowseDialogType = BrowseDialogTypeStruct.FileSave
      .IsRequired = True
      .AutoQuote = True
      .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = currentSyntaxBarrierPosition
    End With
    ReDim Preserve theData.Item(index)
    theData.Item(index) = theCommandItem

    '/update
    theCommandItem = InitializeMyCommandItem()
    index += 1 : currentSyntaxBarrierPosition += 1
    With theCommandItem
      .Index = index
      .DisplayName = "Apply update(s)"
      .Switch = "/update"
      .ExclusiveList = "/i-/a-/j-/x-/uninstall-/f-Set Public Property (Property = Property Value)-"
      .InputControlType = InputControlTypeEnum.TextBox
      .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
      .AutoQuote = True
      ' Patch actions browse for .msp files instead of .msi.
      .FileFilterString = "msp files (*.msp)|*.msp"
      .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = currentSyntaxBarrierPosition
    End With
    ReDim Preserve theData.Item(index)
    theData.Item(index) = theCommandItem

    '/uninstall
    theCommandItem = InitializeMyCommandItem()
    index += 1 : currentSyntaxBarrierPosition += 1
    With theCommandItem
      .Index = index
      .DisplayName = "Remove update(s)"
      .Switch = "/uninstall"
      .ExclusiveList = "/i-/a-/j-/x-/update-/f-Set Public Property (Property = Property Value)-"
      .InputControlType = InputControlTypeEnum.TextBox
      .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
      .AutoQuote = True
      .FileFilterString = "msp files (*.msp)|*.msp"
      .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = currentSyntaxBarrierPosition
    End With
    ReDim Preserve theData.Item(index)
    theData.Item(index) = theCommandItem

    'package product.msi
    theCommandItem = InitializeMyCommandItem()
    index += 1 : currentSyntaxBarrierPosition += 1
    With theCommandItem
      .Index = index
      .DisplayName = "package "
      .Switch = "/package "
      ' This item is tied to /uninstall by its dependency rule rather than being a separate
      ' action, and it is required.
      .DependencyPolicies = "/uninstall^1~2"
      .InputControlType = InputControlTypeEnum.TextBox
      .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
      .IsRequired = True
      .AutoQuote = True
      .FileFilterString = "Windows Installer package files (*.msi)|*.msi"
      .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = currentSyntaxBarrierPosition
    End With
    ReDim Preserve theData.Item(index)
    theData.Item(index) = theCommandItem

    '/f[p|o|e|d|c|a|u|m|s|v]
    theCommandItem = InitializeMyCommandItem()
    index += 1 : currentSyntaxBarrierPosition += 1
    With theCommandItem
      .Index = index
      .DisplayName = "repair product"
      .Switch = "/f"
      ' Its value is a repair letter joined to /f, so ForceTextValueColorToSwitchColor and
      ' ConcatenateTextValueToPrevText are both set.
      .ForceTextValueColorToSwitchColor = True
      .ExclusiveList = "/i-/a-/j-/x-/update-/uninstall-Set Public Property (Property = Property Value)-"
      .InputControlType = InputControlTypeEnum.ComboBox
      .AutoQuote = True
      IncrementComboIndex(True, True)
      ' One letter per repair mode; for example, choosing "a" yields /fa, which forces every file
      ' to be reinstalled.
      SetComboBoxData(.ComboBoxItems, "only if file is missing", "p", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "if file is missing or an older version is installed ", "o", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "if file is missing or an equal or older version is installed", "e", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "if file is missing or a different version is installed", "d", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "if file is missing or checksum does not match the calculated value", "c", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "force all files to be reinstalled", "a", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "all required user-specific registry entries ", "u", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "all required computer-specific registry entries", "m", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "all existing shortcuts ", "s", IncrementComboIndex(False, False))
      SetComboBoxData(.ComboBoxItems, "run from source and recache local package", "v", IncrementComboIndex(False, False))
      .ConcatenateTextValueToPrevText = True
      .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = currentSyntaxBarrierPosition
    End With
    ReDim Preserve theData.Item(index)
    theData.Item(index) = theCommandItem

    'f product.msi
    theCommandItem = InitializeMyCommandItem()
    index += 1 : currentSyntaxBarrierPosition += 1
    With theCommandItem
      .Index = index
      .DisplayName = "Product.msi / Product Code"
      ' This item takes either a package path or a product code, so typed text is allowed
      ' alongside the .msi browser.
      .DependencyPolicies = "/f^1~2"
      .InputControlType = InputControlTypeEnum.TextBox
      .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
      ' Required, because /f needs a target to repair.
      .IsRequired = True
      .AutoQuote = True
      .FileFilterString = "Windows Installer package files (*.msi)|*.msi"
      .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = currentSyntaxBarrierPosition
    End With
    ReDim Preserve theData.Item(index)
    theData.Item(index) = theCommandItem

    ' PROPERTY=VALUE
    theCommandItem = InitializeMyCommandItem()
    index += 1 : currentSyntaxBarrierPosition += 1
    With theCommandItem
      .Index = index
      .DisplayName = "Set Public Property (Property = Property Value)"
      ' This is the only main action with neither a Switch nor a file dialog, and its
      ' ExclusiveList names all seven switch actions.
      .ExclusiveList = "/i-/a-/j-/x-/update-/uninstall-/f-"
      .InputControlType = InputControlTypeEnum.TextBox
      .AutoQuote = True
      .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
      .SyntaxPosition = currentSyntaxBarrierPosition
    End With
    ReDim Preserve theData.Item(index)
    theData.Item(index) = theCommandItem

    ' The help item is not filled by InitializeMyCommandItem. It gets the separate help background
    ' color, IsHelpItem and ExecuteOnDBLClick, and none of the main-action rules.
    theCommandItem = Nothing
    '/help
    index += 1 : currentSyntaxBarrierPosition += 1
    theCommandItem.Index = index
    theCommandItem.DisplayName = "Help"
    theCommandItem.Switch = "/help"
    theCommandItem.ExecuteOnDBLClick = True
    theCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
    theCommandItem.IsHelpItem = True
    theCommandItem.SyntaxPosition = currentSyntaxBarrierPosition

    ' Grows the array by one slot, the same as for the earlier items.
    ReDim Preserve theData.Item(index)
    theData.Item(index) = theCommandItem

    ' Twenty items end at index 19, so Count is 20.
    theData.Count = index + 1
    Return theData
  End Function


End Module
