''' <summary>
''' Builds the argument list for a printer queue control form: a required operation combo (print
''' test page, resume, purge, pause), then server name, printer name, user name and password, and
''' finally a help entry, six entries in all. It grows the array one entry at a time, as the printer
''' port form does, and continues syntax positions from the shared globalNextSyntaxPosition_,
''' raising that value by one.
''' </summary>
Module PrnQctl
    Public Function InitializePrnQctlData() As MyCommandItemCollection

        Dim RetVal As New MyCommandItemCollection
        With RetVal
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With

        Dim Item As New MyCommandItem
        Dim counter As Integer = -1
        ' If the shared value was 20, it becomes 21, the operation entry gets 22 and Help gets 27,
        ' while the global stays at 21.
        globalNextSyntaxPosition_ += 1
        Dim syntaxPosition As Integer = globalNextSyntaxPosition_

        ' 1st item "operation"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "operation"
            ' The operation values -e, -m, -x and -z are switches themselves, so this combo has no
            ' Switch of its own.
            .ForceTextValueColorToSwitchColor = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .IsRequired = True
            .AutoQuote = True
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "print test page", "-e", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "resume the printer", "-m", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "purge the printer (cancel all jobs)", "-x", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "pause the printer", "-z", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ' ReDim Preserve must run before the store, because slot counter exists only after the
        ' array has grown.
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = Item

        ' 2nd item "Server Name"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "Server Name"
            .Switch = "-s"
            ' Group numbers 54, 52 and 53 for server, user and password match those of the printer
            ' port form.
            .SharedValuesGroupIndex = 54
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = Item

        ' 3rd item "-p printer name"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "printer name"
            .Switch = "-p"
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
            ' The user entry names -s and the password entry names -u, the same chain as in the
            ' printer port form.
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
            .IsPassword = True
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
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
        ' The array ends with six entries, indexes 0 to 5, so Count below becomes 6.
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = HelpItem

        ' make the item collection count match the number of entries
        RetVal.Count = counter + 1

        InitializePrnQctlData = RetVal

    End Function
End Module
