''' <summary>
''' Builds the argument list for a printer port form: a required operation combo (add, delete, list,
''' get or set configuration), then port, server, user, password, port type, address, queue name,
''' port number, SNMP settings and double spooling, ending in a help entry. Unlike the fixed-size
''' forms, the array is grown by one with ReDim Preserve just before each entry is stored, so no
''' trim is needed at the end. Syntax positions continue from the shared globalNextSyntaxPosition_,
''' which this function raises once. Several entries carry DependencyPolicies that name an earlier
''' entry's switch, or a switch with a combo value.
''' </summary>
Module PrinterPort
    Public Function InitializePrinterPortData() As MyCommandItemCollection

        Dim RetVal As New MyCommandItemCollection
        With RetVal
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With

        Dim Item As New MyCommandItem
        Dim counter As Integer = -1
        ' The shared position is raised by one only, and syntaxPosition is raised again before
        ' each entry: if globalNextSyntaxPosition_ was 10 it becomes 11, the operation entry gets
        ' 12 and Help gets 25, while the global itself stays at 11.
        globalNextSyntaxPosition_ += 1
        Dim syntaxPosition As Integer = globalNextSyntaxPosition_

        ' 1st item "operation"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "operation"
            ' This combo has no Switch; its values -a, -d, -l, -g and -t are switches themselves,
            ' and ForceTextValueColorToSwitchColor is set on each combo of this kind here
            ' (operation, SNMP type, double spools).
            .ForceTextValueColorToSwitchColor = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .IsRequired = True
            .AutoQuote = True
            ' IncrementComboIndex(True, True) is called once before each combo list is filled, and
            ' every SetComboBoxData receives its index from an IncrementComboIndex(False, False)
            ' call made as that line runs.
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "Add a port", "-a", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "delete a port", "-d", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "list all TCP ports", "-l", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "get configuration for a TCP port", "-g", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems,
                            "set configuration for a TCP port", "-t", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ' Grows the array to counter + 1 slots while keeping earlier entries; the store must come
        ' after the ReDim, because the slot does not exist before it.
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = Item

        ' 2nd item "port where printer is connected"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "port where printer is connected"
            .Switch = "-r"
            ' Unlike the operation combo, this one has its own switch, -r, so its values are plain
            ' port names.
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "COM1", "com1", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "COM2", "com2", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "COM3", "com3", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "LPT1", "lpt1", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "LPT2", "lpt2", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "LPT3", "lpt3", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = Item

        ' 3rd item "Server Name"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "Server Name"
            .Switch = "-s"
            ' Server, user and password use group numbers 54, 52 and 53, the same numbers the
            ' queue control form gives its matching entries.
            .SharedValuesGroupIndex = 54
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = Item

        ' 4th item "User Name"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "User name"
            .Switch = "-u"
            ' The user entry's policy names -s and the password's names -u, forming a chain back
            ' to the server entry; the ^14~24 tail is the same on every policy in this list.
            .DependencyPolicies = "-s^14~24"
            .SharedValuesGroupIndex = 52
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = Item

        ' 5th item "password"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "password"
            .Switch = "-w"
            .DependencyPolicies = "-u^14~24"
            .SharedValuesGroupIndex = 53
            .InputControlType = InputControlTypeEnum.TextBox
            ' IsPassword is set here, and this is the only non-help entry in this list without
            ' AutoQuote.
            .IsPassword = True
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = Item

        ' 6th item "port type"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "port type"
            .Switch = "-o"
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "TCP raw", "raw", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "TCP lpr", "lpr", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = Item

        ' 7th item "printer IP address"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "printer IP address"
            .Switch = "-h"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = Item

        ' 8th item "queue name for TCP raw port"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "queue name for TCP raw port"
            .Switch = "-q"
            ' A policy can also name a switch with a value: -o lpr refers to the port type entry's
            ' switch -o together with the lpr value from its combo.
            .DependencyPolicies = "-o lpr^14~24"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = Item

        ' 9th item "port number"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "port number"
            .Switch = "-n"
            ' This uses the same port type policy form as the queue name entry, with the raw value.
            .DependencyPolicies = "-o raw^14~24"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = Item

        ' 10th item "SNMP type"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "SNMP type"
            .ForceTextValueColorToSwitchColor = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "enabled", "-me", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "disabled", "-md", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = Item

        ' 11th item "SNMP index"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "SNMP index"
            .Switch = "-i"
            ' The policy names -me, which is a value of the SNMP type combo rather than any
            ' entry's Switch; the community name entry below uses the same policy.
            .DependencyPolicies = "-me^14~24"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = Item

        ' 12th item "community name"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "community name"
            .Switch = "-y"
            .DependencyPolicies = "-me^14~24"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = Item

        ' 13th item "double spooling"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "double spools"
            ' Names the same -o lpr switch and value as the queue name entry.
            .DependencyPolicies = "-o lpr^14~24"
            .ForceTextValueColorToSwitchColor = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "enabled", "-2e", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "disabled", "-2d", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = Item

        ' the last item 
        Dim HelpItem As MyCommandItem = Nothing
        counter += 1
        syntaxPosition += 1
        With HelpItem
            .Index = counter
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = syntaxPosition
        End With
        ' The final growth step leaves 14 entries, indexes 0 to 13, so Count below becomes 14.
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = HelpItem

        ' make the item collection count match the number of entries
        RetVal.Count = counter + 1

        InitializePrinterPortData = RetVal

    End Function
End Module
